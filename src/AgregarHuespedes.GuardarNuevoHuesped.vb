' Saves a new guest for the reservation shown on the form, and supports the group field with a
' search list. The save handler checks the fields in a fixed order and stops at the first gap with
' a message. DNI and NIE numbers must match what CompruebaDNI or CompruebaNIF return, and a guest
' with the same document already in the same reservation blocks the save. After the insert it
' writes a trace row, refills the shared table dt62syf into the guest grid, resizes the grid and
' clears the form. Typing in TextBoxahdni1 filters dt62syf's view, and typing a group fills
' ListBoxahgrupo2, whose click writes the chosen group back.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits Form

    ''' <summary>
    ''' Each check ends the handler with a message at the first failure, so nothing reaches the
    ''' database until every required field has passed. EsMenor, PARENTESCO, tIPOdOCAH and dt62syf
    ''' are shared with other code, and this handler both reads and resets them.
    ''' </summary>
    Private Sub PictureBoxahguarda_Click(sender As Object, e As EventArgs) Handles PictureBoxahguarda.Click
        Dim MAlt As Integer
        Dim sexo As Integer = 0

        'comprobar que todos los datos del nuevo cliente esten metidos 
        If ComboBoxahtipodni.Text.Trim = "" Then
            MsgBox("Falta poner el tipo de documento")
            Exit Sub
        ElseIf TextBoxahdni2.Text.Trim = "" And CheckBoxMenor.Checked = False Then
            MsgBox("Falta poner el CIF/DNI")
            Exit Sub
            'chequeamos el IDESP, a menos que sea menor
        ElseIf (TextBoxIDESP.Text.Trim = "" Or (Not Len(TextBoxIDESP.Text.Trim) = 9 And ComboBoxahtipodni.Text <> "Pasaporte")) And CheckBoxMenor.Checked = False Then
            MsgBox("Falta poner el IDESP (Numero soporte documento)")
            Exit Sub
        Else
            If CheckBoxMenor.Checked Then
                ' EsMenor follows the box on every save, so a tick left from a failed save does
                ' not stay.
                EsMenor = 1   'dato global
            Else
                EsMenor = 0
            End If


            ' Upper-casing happens before the comparisons below, so a lowercase letter typed in
            ' the number does not cause a mismatch.
            TextBoxahdni2.Text = TextBoxahdni2.Text.ToUpper
            TextBoxIDESP.Text = TextBoxIDESP.Text.ToUpper

            ' The number checks run only when an IDESP was typed. A minor saved with an empty
            ' IDESP therefore skips the DNI/NIE check, even when the type is DNI.
            If Not TextBoxIDESP.Text.Trim = "" Then
                Select Case ComboBoxahtipodni.Text
                    Case "DNI"
                        'comprobamos el DNI--

                        'tenemos que calcular la letra
                        Dim DNI As String

                        ' The number is accepted only if CompruebaDNI returns exactly the trimmed,
                        ' upper-cased text the user typed. Any difference rejects it, so the
                        ' letter has to be typed as part of the number.
                        DNI = CompruebaDNI(TextBoxahdni2.Text.Trim)

                        If DNI <> TextBoxahdni2.Text.Trim Then
                            'esta mal
                            MsgBox("El DNI no es correcto", vbCritical)
                            Exit Sub
                        Else
                            'OK
                        End If
                        'comprobar el IDESP de DNI
                        If Not EsIDESPValido(TextBoxIDESP.Text.Trim) Then
                            MsgBox("El IDESP no es correcto", vbCritical)
                            Exit Sub
                        Else
                            'OK
                        End If
                    Case "NIE"
                        'comprobamos que el N.I.E. no sea incorrecto, no debería pasar


                        Dim NIE As String = CompruebaNIF(TextBoxahdni2.Text.Trim)
                        ' The NIE follows the same rule using CompruebaNIF: the returned text must
                        ' equal the typed text exactly.
                        If NIE <> TextBoxahdni2.Text.Trim Then
                            'esta mal
                            MsgBox("El NIE no es correcto", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            'OK
                        End If
                        'comprobar el IDESP de NIE
                        If Not EsIDESPValido(TextBoxIDESP.Text.Trim) Then
                            MsgBox("El IDESP no es correcto", vbCritical)
                            Exit Sub
                        Else
                            'OK
                        End If
                    ' CIF and passport numbers get no format check here; they only have to be
                    ' non-empty, through the earlier checks.
                    Case Else
                        'buenooo, mientras no me digan lo contrario, voy a suponer que pasaporte no tiene chequeo de letra

                End Select

            End If


            If TextBoxahtelef.Text.Trim = "" Then
                MsgBox("Falta poner el telefono")
                Exit Sub
            End If

            ' The length is measured on the untrimmed text, so leading or trailing spaces count
            ' toward the limit of 15.
            If Len(TextBoxahtelef.Text) > 15 Then
                MsgBox("Teléfono demasiado largo")
                Exit Sub
            End If

            If TextBoxahnom.Text.Trim = "" Then
                MsgBox("Falta poner el Nombre")
                Exit Sub
            ElseIf TextBoxahape1.Text.Trim = "" Then
                MsgBox("Falta poner el 1º Apellido")
                Exit Sub

            ElseIf String.IsNullOrWhiteSpace(MaskedTextBoxahnac.Text) Or MaskedTextBoxahnac.Text.Replace(" ", "") = "//" Then
                MsgBox("Falta poner la fecha de nacimiento")
                Exit Sub
            ElseIf ComboBoxahsexo.Text.Trim = "" Then
                MsgBox("Falta poner el sexo")
                Exit Sub
            ElseIf ComboBoxahpais.Text.Trim = "" Then
                MsgBox("Falta poner el pais de residencia")
                Exit Sub
            ElseIf TextBoxahloc.Text.Trim = "" And ComboBoxahpais.Text.Trim.ToUpper <> "ESPAÑA" Then
                MsgBox("Falta poner la localidad")
                Exit Sub
            ElseIf TextBoxahcp.Text.Trim = "" Then
                MsgBox("Falta poner el codigo postal")
                Exit Sub
            ElseIf TextBoxahcalle.Text.Trim = "" Then
                MsgBox("Falta poner la dirección")
                Exit Sub
            ElseIf TextBoxahprov.Text.Trim = "" And ComboBoxahpais.Text.Trim.ToUpper <> "ESPAÑA" Then
                MsgBox("Falta poner la provincia")
                Exit Sub
            Else
                ' The upper-cased text is written back into the controls, so the insert and the
                ' follow-up search by DNI both use the same stored form.
                TextBoxahnom.Text = TextBoxahnom.Text.ToUpper
                TextBoxahape1.Text = TextBoxahape1.Text.ToUpper
                TextBoxahape2.Text = TextBoxahape2.Text.ToUpper
                TextBoxahprov.Text = TextBoxahprov.Text.ToUpper
                TextBoxahcalle.Text = TextBoxahcalle.Text.ToUpper
                TextBoxahloc.Text = TextBoxahloc.Text.ToUpper
                TextBoxahobserva.Text = TextBoxahobserva.Text.ToUpper
                TextBoxahemp.Text = TextBoxahemp.Text.ToUpper
                TextBoxahgrupo.Text = TextBoxahgrupo.Text.ToUpper
                ComboBoxahpais.Text = ComboBoxahpais.Text.ToUpper
                TextBoxahdni2.Text = TextBoxahdni2.Text.ToUpper

                ' Any sex text other than exactly "Mujer" leaves sexo at 0.
                If ComboBoxahsexo.Text = "Mujer" Then
                    sexo = 1
                End If

                'chequear que no haya otro huésped con ese DNI , en nuestra base de datos, si lo hay, sale mensaje 

                'agregar cliente si no está en BD
                Using con As New SqlConnection(CadenaConexionPrivaviaH)
                ' The Using block disposes the connection on every Exit Sub inside it as well as
                ' at its end.
                con.Open()
                If con.State = ConnectionState.Open Then

                Else
                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The duplicate check is scoped to this reservation and to rows flagged as guests.
                ' The same DNI in another reservation does not block a new row.
                Dim micmdC As New SqlCommand("select * from clientes where USDNI = @dni  and USESHUESPED=1 and usreserva = @reserva", con)
                micmdC.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
                micmdC.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                Dim midaC As New SqlDataAdapter(micmdC)
                Dim midtC As New DataTable
                micmdC.CommandTimeout = 100
                Try
                    midaC.Fill(midtC)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' A document type outside these four names leaves tIPOdOCAH with whatever value it
                ' already held.
                Select Case ComboBoxahtipodni.Text
                    Case "CIF"
                        tIPOdOCAH = 1
                    Case "DNI"
                        tIPOdOCAH = 2
                    Case "NIE"
                        tIPOdOCAH = 3
                    Case "Pasaporte"
                        tIPOdOCAH = 4
                End Select

                'si es de nuestro pais, el id del municipio, sino, lo escrito
                Dim ciuselect As String = ""
                ' For Spain the municipality and province are taken from the combo boxes; for any
                ' other country they come from the free-text boxes.
                If ComboBoxahpais.Text.Trim.ToUpper = "ESPAÑA" Then
                    ciuselect = ComboBoxahmun.Text.Trim
                Else
                    ciuselect = TextBoxahloc.Text.Trim
                End If

                'lo mismo para la provincia
                Dim provSelect As String = ""
                If ComboBoxahpais.Text.Trim.ToUpper = "ESPAÑA" Then
                    provSelect = ComboBoxahprov.Text.Trim
                Else
                    provSelect = TextBoxahprov.Text.Trim
                End If

                ' The insert runs only when the duplicate query found no rows; otherwise the
                ' message in the Else branch is shown.
                If midtC.Rows.Count = 0 Then
                    'agregar el cliente 

                    Dim micmd As New SqlCommand("insert into clientes (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USDNI," &
                    "USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA,
            USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC,USGRUPO,ussexo,uspais,USESHUESPED,USRESERVA,USFECHANACIMIENTO,USNUMSOPORTE,USPARENTESCO,USMENOR,USCODMUNIP)
            values (@nombre,@apellido1,@apellido2,
            @empresa,@dni,@direccion,@cp
            ,@municipio,@provincia,@telefono
            ,@email,@observacion,@tipodoc
            ,@grupo,@sexo,@pais,1,@reserva,@nacimiento
            ,@soporte,@parentesco,@menor,@codmunip)", con)
                    micmd.Parameters.AddWithValue("@nombre", TextBoxahnom.Text.Trim)
                    micmd.Parameters.AddWithValue("@apellido1", TextBoxahape1.Text.Trim)
                    micmd.Parameters.AddWithValue("@apellido2", TextBoxahape2.Text.Trim)
                    micmd.Parameters.AddWithValue("@empresa", TextBoxahemp.Text.Trim)
                    micmd.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
                    micmd.Parameters.AddWithValue("@direccion", TextBoxahcalle.Text.Trim)
                    micmd.Parameters.AddWithValue("@cp", TextBoxahcp.Text.Trim)
                    micmd.Parameters.AddWithValue("@municipio", ciuselect)
                    micmd.Parameters.AddWithValue("@provincia", provSelect)
                    micmd.Parameters.AddWithValue("@telefono", TextBoxahtelef.Text.Trim)
                    micmd.Parameters.AddWithValue("@email", TextBoxahemail.Text.Trim)
                    micmd.Parameters.AddWithValue("@observacion", TextBoxahobserva.Text.Trim)
                    ' The document type, kinship, minor flag and municipality code are sent as
                    ' text. A Nothing PaisAlfa is sent as an empty string.
                    micmd.Parameters.AddWithValue("@tipodoc", Convert.ToString(tIPOdOCAH))
                    micmd.Parameters.AddWithValue("@grupo", TextBoxahgrupo.Text.Trim)
                    micmd.Parameters.AddWithValue("@sexo", sexo)
                    micmd.Parameters.AddWithValue("@pais", If(PaisAlfa, ""))
                    micmd.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                    ' The birth date is passed as the masked text itself, not as a Date value, so
                    ' the server has to convert it.
                    micmd.Parameters.AddWithValue("@nacimiento", MaskedTextBoxahnac.Text.Trim)
                    micmd.Parameters.AddWithValue("@soporte", TextBoxIDESP.Text.Trim)
                    micmd.Parameters.AddWithValue("@parentesco", Convert.ToString(PARENTESCO))
                    micmd.Parameters.AddWithValue("@menor", Convert.ToString(EsMenor))
                    micmd.Parameters.AddWithValue("@codmunip", Convert.ToString(Munselec))

                    Dim midtrz As New SqlDataAdapter(micmd)
                    Dim midt As New DataTable

                    micmd.CommandTimeout = 100

                    Try
                        ' The insert is run through an adapter Fill. It returns no rows, so midt
                        ' stays empty.
                        midtrz.Fill(midt)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try

                    'registramos en la traza
                    Dim micmdT As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,11,
                        @observacion)", con)
                    ' The trace date is the current local time, converted to text with CStr using
                    ' the current culture. The reservation column takes the label's value, while
                    ' the observation text uses ahidreserva.
                    micmdT.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
                    micmdT.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                    micmdT.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                    micmdT.Parameters.AddWithValue("@observacion", "Creado el cliente con el DNI " & TextBoxahdni2.Text.Trim & " en la reserva " & Convert.ToString(ahidreserva))
                    Dim midaT As New SqlDataAdapter(micmdT)
                    Dim midtT As New DataTable

                    micmdT.CommandTimeout = 100

                    Try
                        midaT.Fill(midtT)

                    Catch ex As Exception
                        MsgBox("No se ha podido añadir la traza" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try

                    ' The kinship value has been stored by this point, so it is reset to "00" to
                    ' keep it from carrying over to the next guest.
                    PARENTESCO = "00"

                    'vaciamos la tabla 
                    dtLimpia = DirectCast(DataGridViewghhuesp.DataSource, DataTable)
                    If dtLimpia IsNot Nothing Then
                        dtLimpia.Rows.Clear()
                    End If

                    'buscamos el cliente
                    Dim micmd62syf As New SqlCommand("SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        WHERE usdni  = @dni and usreserva = @reserva
        and usid not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @reserva  and USESHUESPED=1 
        and DOIDCLIENTE <> 8 )
        ", con)
                    micmd62syf.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
                    micmd62syf.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
                    Dim micmd62sayfin As New SqlDataAdapter(micmd62syf)

                    micmd62syf.CommandTimeout = 100

                    Try
                        ' dt62syf is a shared table. It is bound to the grid below and filtered by
                        ' TextBoxahdni1_TextChanged.
                        micmd62sayfin.Fill(dt62syf)

                    Catch ex As Exception
                        MsgBox("No se ha podido obtener el NIF" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub

                    End Try

                    ' Rows(0) is expected to be the guest inserted just above. Setting
                    ' TextBoxahgrupo.Text fires its TextChanged handler, which runs the group
                    ' search when the text is longer than two characters.
                    TextBoxahnombus.Text = Convert.ToString(dt62syf.Rows(0)("nombre")).Trim()
                    TextBoxahgrupo.Text = Convert.ToString(dt62syf.Rows(0)("USgrupo")).Trim()

                    'obtenemos datos de huéspedes
                    Try
                        DataGridViewghhuesp.DataSource = dt62syf

                        ' contaCOM2 makes sure celdapc is inserted at position 0 only once. That
                        ' column shifts the query columns by one: index 1 is USID, 2 USDNI, 3
                        ' nombre, 4 USGRUPO, and 5 to 13 are the remaining nine. Reordering the
                        ' SELECT changes what these indexes show.
                        If contaCOM2 = 0 Then
                            DataGridViewghhuesp.Columns.Insert(0, celdapc)
                            contaCOM2 = 1
                        End If

                        DataGridViewghhuesp.Columns(1).Visible = False

                        DataGridViewghhuesp.Columns(2).HeaderText = "CIF/NIF"
                        DataGridViewghhuesp.Columns(2).Width = 75

                        DataGridViewghhuesp.Columns(3).HeaderText = "Nombre"
                        DataGridViewghhuesp.Columns(3).Width = 250

                        DataGridViewghhuesp.Columns(4).HeaderText = "Grupo"
                        DataGridViewghhuesp.Columns(4).Width = 200

                        DataGridViewghhuesp.Columns(5).Visible = False
                        DataGridViewghhuesp.Columns(6).Visible = False
                        DataGridViewghhuesp.Columns(7).Visible = False
                        DataGridViewghhuesp.Columns(8).Visible = False
                        DataGridViewghhuesp.Columns(9).Visible = False
                        DataGridViewghhuesp.Columns(10).Visible = False
                        DataGridViewghhuesp.Columns(11).Visible = False
                        DataGridViewghhuesp.Columns(12).Visible = False
                        DataGridViewghhuesp.Columns(13).Visible = False

                    Catch ex As Exception
                        MsgBox("No se ha podido obtener los datos de los huéspedes" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try

                    ' Clearing TextBoxahdni1 fires its filter handler with empty text, which gives
                    ' LIKE '%%' and shows every row of dt62syf again.
                    TextBoxahnombus.Text = ""
                    TextBoxahgrupo.Text = ""
                    TextBoxahdni1.Text = ""
                    PictureBoxahsalir.Select()

                    'quitar selección de la tabla
                    If DataGridViewahhabdisp.Rows.Count > 0 Then
                        DataGridViewahhabdisp.Rows(0).Selected = False
                    End If

                    ' MAlt starts at 0, so the grid height becomes the header height plus the
                    ' height of each row. For example, a 23-pixel header and three 22-pixel rows
                    ' give 89.
                    MAlt = MAlt + DataGridViewghhuesp.ColumnHeadersHeight

                    Dim I As Integer
                    For I = 0 To DataGridViewghhuesp.Rows.Count - 1
                        MAlt = MAlt + DataGridViewghhuesp.Rows(I).Height
                    Next

                    'actualizamos el tamaño de la tabla
                    DataGridViewghhuesp.Height = MAlt


                    ' The assign button becomes visible only once a guest has been saved and
                    ' listed.
                    PictureBoxahasig.Visible = True


                    ' After a successful save the form is cleared for the next guest. The document
                    ' type goes back to "DNI", and the minor and kinship state are reset along
                    ' with the box.
                    TextBoxahdni2.Text = ""
                    TextBoxahdni1.Text = TextBoxahdni2.Text
                    TextBoxahnom.Text = ""
                    TextBoxahape1.Text = ""
                    TextBoxahape2.Text = ""
                    TextBoxahemp.Text = ""
                    TextBoxahcalle.Text = ""
                    TextBoxahcp.Text = ""
                    TextBoxahloc.Text = ""
                    TextBoxahprov.Text = ""
                    TextBoxahtelef.Text = ""
                    TextBoxahemail.Text = ""
                    TextBoxahobserva.Text = ""
                    TextBoxahemail.Text = ""
                    TextBoxahemail.Text = ""
                    ComboBoxahtipodni.Text = "DNI"
                    MaskedTextBoxahnac.Text = ""
                    EsMenor = 0
                    PARENTESCO = "00"
                    ComboBoxparent.Text = ""
                    CheckBoxMenor.Checked = False

                Else

                    ' No row is inserted or traced in this case; the existing guest has to be
                    ' picked from the list instead.
                    MsgBox("Ya hay un cliente con ese DNI/NIE/CIF, buscalo direcatamnte en el lado izquierdo", MsgBoxStyle.Critical)
                    Cursor = Cursors.Default
                    Exit Sub
                End If


                con.Close()
                End Using

            End If

        End If

    End Sub

    Private Sub TextBoxahdni1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxahdni1.TextChanged
        ' The typed text is passed through EscapaLike and placed inside quotes in a DataView
        ' filter on dt62syf, so the grid shows DNIs containing it anywhere. For example, "12"
        ' gives USDNI LIKE '%12%'.
        dt62syf.DefaultView.RowFilter = " USDNI LIKE '%" & EscapaLike(TextBoxahdni1.Text) & "%'"
    End Sub


    Private Sub TextBoxahgrupo_TextChanged(sender As Object, e As EventArgs) Handles TextBoxahgrupo.TextChanged
        ' The search runs only from the third character on: "AB" queries nothing, "ABC" does.
        ' Clearing the box never queries.
        If Len(TextBoxahgrupo.Text) > 2 Then
            Me.Cursor = Cursors.Default

            ListBoxahgrupo2.Visible = True
            TopMost = True

            Dim conG As New SqlConnection(CadenaConexionPrivaviaH)
            conG.Open()
            If conG.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The parameter is wrapped in '%' on the server side, so a group matches when it
            ' contains the typed text anywhere. DISTINCT lists each group name only once.
            Dim micmdG As New SqlCommand("SELECT distinct usgrupo FROM SHERCOGESTIONHOTEL.dbo.CLIENTES 
            where usgrupo like '%' + @grupo + '%'
            ORDER BY usgrupo ", conG)
            micmdG.Parameters.AddWithValue("@grupo", TextBoxahgrupo.Text)
            Dim midtG As New DataTable
            Dim midaG As New SqlDataAdapter(micmdG)

            Try
                midaG.Fill(midtG)
            Catch ex As Exception
                MsgBox("Error al buscar el grupo", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            With ListBoxahgrupo2

                ' Display and value are both usgrupo, so SelectedValue in the click handler is the
                ' group text itself.
                .DataSource = midtG
                .DisplayMember = "usgrupo"
                .ValueMember = "usgrupo"
            End With

            conG.Close()

        End If
    End Sub

    ''' <summary>
    ''' The chosen value is read back from CLIENTES and copied into TextBoxahgrupo.
    ''' </summary>
    Private Sub ListBoxahgrupo2_Click(sender As Object, e As EventArgs) Handles ListBoxahgrupo2.Click

        Dim mivalorAGH = ListBoxahgrupo2.SelectedValue
        Dim conAGH As New SqlConnection(CadenaConexionPrivaviaH)
        conAGH.Open()
        If conAGH.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim micmdAGH As New SqlCommand("SELECT distinct USgrupo
            FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
            where USgrupo = @grupo", conAGH)
        micmdAGH.Parameters.AddWithValue("@grupo", Convert.ToString(mivalorAGH))
        Dim midaAGH As New SqlDataAdapter(micmdAGH)
        Dim midtAGH As New DataTable

        Try
            midaAGH.Fill(midtAGH)

        Catch ex As Exception
            MsgBox("No se ha podido asignar el grupo", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Assigning the text fires TextBoxahgrupo_TextChanged, which for names longer than two
        ' characters searches again and makes the list visible.
        TextBoxahgrupo.Text = Convert.ToString(midtAGH.Rows(0)("USgrupo"))

        ' The list is hidden only after the assignment, because the TextChanged handler fired by
        ' that assignment sets Visible back to True.
        ListBoxahgrupo2.Visible = False
        conAGH.Close()
    End Sub

End Class
