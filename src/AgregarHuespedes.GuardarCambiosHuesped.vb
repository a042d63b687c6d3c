' Saves edits to a guest already attached to a reservation, driven from the AgregarHuespedes form.
' GuardaCambiosCli first checks the typed fields and uppercases them. It then resolves the
' country's three-letter code and, for España, checks the province and municipality against lookup
' tables. Next it updates the CLIENTES row, writes a trace row, reloads the two guest grids and
' clears the form. The save depends on form-level state set elsewhere (Munselec, PARENTESCO,
' ahidreserva, UsuarioActivo, the grid bookkeeping flags) and leaves state for later calls
' (PaisAlfa, tIPOdOCAH, dt62syf, EsMenor). Any failed check or query shows a message and returns,
' leaving the typed data on screen.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GCid is the USID of the CLIENTES row to overwrite. Checks run in screen order and stop at
    ''' the first one that fails, so nothing touches the database until every required field has
    ''' passed.
    ''' </summary>
    Private Sub GuardaCambiosCli(GCid As String)
        ' Stays 0 unless the sex combo reads exactly "Mujer" further down.
        Dim sexo As Integer = 0
        ' Starts at 0 and later adds up the grid's header and row heights in pixels.
        Dim indice2 As Integer

        If ComboBoxahtipodni.Text.Trim = "" Then
            MsgBox("Falta poner el tipo de documento")
            Exit Sub
        End If
        ' A minor may be saved without a document number; everyone else needs one.
        If TextBoxahdni2.Text.Trim = "" And CheckBoxMenor.Checked = False Then
            MsgBox("Falta poner el CIF/DNI")
            Exit Sub
        End If
        ' VB's And binds tighter than Or, so this reads (IDESP empty, or length not 9 on a
        ' non-passport), and not a minor. Example: IDESP "ABC123" with DNI is refused for having 6
        ' characters; with Pasaporte any non-empty length passes.
        If (TextBoxIDESP.Text.Trim = "" Or Len(TextBoxIDESP.Text.Trim) <> 9 And ComboBoxahtipodni.Text <> "Pasaporte") And CheckBoxMenor.Checked = False Then
            MsgBox("Falta poner el IDESP (Numero soporte documento)")
            Exit Sub
        End If

        ' EsMenor follows the box on every save, so a tick left from a failed save does not stay.
        If CheckBoxMenor.Checked = True Then
            EsMenor = 1
        Else
            EsMenor = 0
        End If

        ' Uppercased before the document checks, so a letter typed in lower case is compared in
        ' upper case.
        TextBoxahdni2.Text = TextBoxahdni2.Text.ToUpper
        TextBoxIDESP.Text = TextBoxIDESP.Text.ToUpper

        ' Number checks run only when an IDESP was given. They apply only to DNI and NIE, so CIF
        ' and Pasaporte pass through unchecked.
        If TextBoxIDESP.Text.Trim <> "" Then
            Select Case ComboBoxahtipodni.Text
                Case "DNI"
                    ' The DNI counts as valid only when CompruebaDNI hands back exactly the
                    ' trimmed text that was typed.
                    Dim Dnichequeado As String = CompruebaDNI(TextBoxahdni2.Text.Trim)
                    If Dnichequeado <> TextBoxahdni2.Text.Trim Then
                        MsgBox("El DNI no es correcto", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        ' The empty branch means a valid IDESP simply continues to the next step.
                        If EsIDESPValido(TextBoxIDESP.Text.Trim) Then

                        Else
                            MsgBox("El IDESP no es correcto", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If
                Case "NIE"
                    ' Same rule as the DNI case, using CompruebaNIF for foreign identity numbers.
                    Dim Dnichequeado As String = CompruebaNIF(TextBoxahdni2.Text.Trim)
                    If Dnichequeado <> TextBoxahdni2.Text.Trim Then
                        MsgBox("El NIE no es correcto", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        If EsIDESPValido(TextBoxIDESP.Text.Trim) = False Then
                            MsgBox("El IDESP no es correcto", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If
            End Select
        End If

        If TextBoxahtelef.Text.Trim = "" Then
            MsgBox("Falta poner el telefono")
            Exit Sub
        End If
        ' Measured on the untrimmed text, so surrounding spaces count toward the 15-character
        ' limit.
        If Len(TextBoxahtelef.Text) > 15 Then
            MsgBox("Teléfono demasiado largo")
            Exit Sub
        End If
        If TextBoxahnom.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If
        If TextBoxahape1.Text.Trim = "" Then
            MsgBox("Falta poner el 1º Apellido")
            Exit Sub
        End If
        ' A blank date mask still holds its separators, so removing spaces leaves just "//". That
        ' case is treated as empty too.
        If String.IsNullOrWhiteSpace(MaskedTextBoxahnac.Text) = True Or MaskedTextBoxahnac.Text.Replace(" ", "") = "//" Then
            MsgBox("Falta poner la fecha de nacimiento")
            Exit Sub
        End If
        If ComboBoxahsexo.Text.Trim = "" Then
            MsgBox("Falta poner el sexo")
            Exit Sub
        End If
        If ComboBoxahpais.Text.Trim = "" Then
            MsgBox("Falta poner el pais de residencia")
            Exit Sub
        End If
        ' For España the locality comes from the municipality combo later on, so the free-text box
        ' is required only for other countries.
        If TextBoxahloc.Text.Trim = "" And ComboBoxahpais.Text.Trim.ToUpper <> "ESPAÑA" Then
            MsgBox("Falta poner la localidad")
            Exit Sub
        End If
        If TextBoxahcp.Text.Trim = "" Then
            MsgBox("Falta poner el codigo postal")
            Exit Sub
        End If
        If TextBoxahcalle.Text.Trim = "" Then
            MsgBox("Falta poner la dirección")
            Exit Sub
        End If
        ' Same split as locality: Spanish addresses take the province from ComboBoxahprov instead
        ' of this text box.
        If TextBoxahprov.Text.Trim = "" And ComboBoxahpais.Text.Trim.ToUpper <> "ESPAÑA" Then
            MsgBox("Falta poner la provincia")
            Exit Sub
        End If

        TextBoxahnom.Text = TextBoxahnom.Text.ToUpper
        TextBoxahape1.Text = TextBoxahape1.Text.ToUpper
        TextBoxahape2.Text = TextBoxahape2.Text.ToUpper
        TextBoxahprov.Text = TextBoxahprov.Text.ToUpper
        TextBoxahcalle.Text = TextBoxahcalle.Text.ToUpper
        TextBoxahloc.Text = TextBoxahloc.Text.ToUpper
        TextBoxahobserva.Text = TextBoxahobserva.Text.ToUpper
        TextBoxahemp.Text = TextBoxahemp.Text.ToUpper
        TextBoxahgrupo.Text = TextBoxahgrupo.Text.ToUpper
        ' The country name is uppercased here, so the lookup below matches PNOMBRE in that case.
        ComboBoxahpais.Text = ComboBoxahpais.Text.ToUpper
        TextBoxahdni2.Text = TextBoxahdni2.Text.ToUpper

        ' Stored as 1 for "Mujer" and 0 for any other text.
        If ComboBoxahsexo.Text = "Mujer" Then
            sexo = 1
        End If

        'graba en la tabla reservas tanto el movil como el email como la observacion del huesped de TITULAR
        Dim sqlConnectionahhues As New SqlConnection(CadenaConexionPrivaviaH)
        sqlConnectionahhues.Open()
        If sqlConnectionahhues.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Reads this DNI's guest rows in the reservation shown on the label. If the query fails,
        ' the save stops before any write.
        Dim sqlCommandahhues As New SqlCommand("select * from clientes where USDNI = @dni  and USESHUESPED=1 and usreserva = @reserva", sqlConnectionahhues)
        sqlCommandahhues.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
        sqlCommandahhues.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
        Dim sqlDataAdapterahhueso As SqlDataAdapter = New SqlDataAdapter(sqlCommandahhues)
        Dim dataTableahhuesp As DataTable = New DataTable
        sqlCommandahhues.CommandTimeout = 100
        Try
            sqlDataAdapterahhueso.Fill(dataTableahhuesp)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try


        '28-3-2025
        Dim tipodocu As String = ComboBoxahtipodni.Text
        ' Maps the document type to its stored code, 1 to 4. Any other text leaves tIPOdOCAH
        ' holding whatever an earlier call set.
        Select Case tipodocu
            Case "CIF"
                tIPOdOCAH = 1
            Case "DNI"
                tIPOdOCAH = 2
            Case "NIE"
                tIPOdOCAH = 3
            Case "Pasaporte"
                tIPOdOCAH = 4
        End Select
        '/ 28-3-2025

        Dim cadcaalfa As String
        ' Turns the country name into its three-letter code, which is what the update stores in
        ' uspais.
        cadcaalfa = "SELECT [PALFA3],[PNOMBRE]      
        FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA] where PNOMBRE = @pais"


        Dim sqlCommandahcaalfa As New SqlCommand(cadcaalfa, sqlConnectionahhues)
        sqlCommandahcaalfa.Parameters.AddWithValue("@pais", ComboBoxahpais.Text.Trim)
        Dim sqlDataAdapterahcaalfa As SqlDataAdapter = New SqlDataAdapter(sqlCommandahcaalfa)
        Dim dataTableahcaalfa As DataTable = New DataTable
        sqlCommandahcaalfa.CommandTimeout = 100
        Try
            ' If this query fails, the method does not return here. The table stays empty, so the
            ' zero-row check just below stops the save.
            sqlDataAdapterahcaalfa.Fill(dataTableahcaalfa)
        Catch ex As Exception
            MsgBox("No se ha podido meter rl pais" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
        End Try
        If dataTableahcaalfa.Rows.Count = 0 Then
            MsgBox("Pais no encontrado", MsgBoxStyle.Critical)

            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Kept in the shared PaisAlfa field and bound to @pais in the update.
        PaisAlfa = Convert.ToString(dataTableahcaalfa.Rows(0).Item("PALFA3")).Trim

        Dim codprov As String = ""
        Dim Municipio As String = ""

        ' Only for España are province and municipality checked against lookup tables. Any other
        ' country saves the typed text as it stands.
        If ComboBoxahpais.Text.Trim.ToUpper = "ESPAÑA" Then
            Dim Qprov As String
            ' This checks that the province name exists. PROVCOD is not used, because the saved
            ' province is the combo text itself.
            Qprov = "SELECT PROVCOD,PROVPROVINCIA
        FROM SHERCOGESTIONHOTEL.dbo.PROVINCIAS where PROVPROVINCIA = @provincia
        ORDER BY PROVPROVINCIA"

            Dim sqlCommandahpv As New SqlCommand(Qprov, sqlConnectionahhues)
            sqlCommandahpv.Parameters.AddWithValue("@provincia", ComboBoxahprov.Text.Trim)
            Dim sqlDataAdapterahpv As SqlDataAdapter = New SqlDataAdapter(sqlCommandahpv)
            Dim dataTableahpv As DataTable = New DataTable
            sqlCommandahpv.CommandTimeout = 100
            Try
                sqlDataAdapterahpv.Fill(dataTableahpv)
            Catch ex As Exception
                MsgBox("No se ha podido meter las provincias" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            If dataTableahpv.Rows.Count = 0 Then
                MsgBox("Provincia no encontrada", MsgBoxStyle.Critical)

                Cursor = Cursors.Default
                Exit Sub
            Else
                ' Saves the province name as shown in the combo.
                codprov = ComboBoxahprov.Text
            End If

            Dim Qmun As String
            ' Builds a five-digit code from a two-digit province and three-digit municipality, for
            ' example province 8 and municipality 19 give "08019". The value bound to USCODMUNIP
            ' comes from Munselec instead.
            Qmun = "SELECT FORMAT(MPCODPROV, '00') + FORMAT(MPCODMUCIP, '000') AS Codigomunp,MPMUNICIPIO
        FROM SHERCOGESTIONHOTEL.dbo.MUNICIPIOS 
        where MPMUNICIPIO  = @municipio 
        order by MPMUNICIPIO"

            Dim sqlCommandahmun As New SqlCommand(Qmun, sqlConnectionahhues)
            ' Matches on the municipality's name only, so the first row found supplies the saved
            ' spelling.
            sqlCommandahmun.Parameters.AddWithValue("@municipio", ComboBoxahmun.Text.Trim)
            Dim sqlDataAdapterahmun As SqlDataAdapter = New SqlDataAdapter(sqlCommandahmun)
            Dim dataTableahmun As DataTable = New DataTable
            sqlCommandahmun.CommandTimeout = 100
            Try
                sqlDataAdapterahmun.Fill(dataTableahmun)
            Catch ex As Exception
                MsgBox("No se ha podido meter los municipios" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            If dataTableahmun.Rows.Count = 0 Then
                MsgBox("Municipio no encontrada", MsgBoxStyle.Critical)

                Cursor = Cursors.Default
                Exit Sub
            Else
                ' The stored spelling, trimmed, is what is saved.
                Municipio = Convert.ToString(dataTableahmun.Rows(0).Item("MPMUNICIPIO")).Trim
            End If
        Else
            ' Outside España the free-text locality and province go into the same columns the
            ' lookups fill for Spain.
            Municipio = TextBoxahloc.Text.Trim
            codprov = TextBoxahprov.Text.Trim
        End If

        ' Overwrites every editable column of the row whose usid equals GCid. It also forces
        ' USESHUESPED to 1 and ties the row to the reservation on the label.
        Dim consult As Object = "update clientes set USNOMBRE = @nombre,USAPELLIDO1 = @apellido1,USAPELLIDO2 = @apellido2
        ,USDNI = @dni,USDIRECCION = @direccion,USCP = @cp,USMUNICIPIO = @municipio,USPROVINCIA = @provincia,
        USTELEFONOMOVIL = @telefono,USEMAIL = @email,USOBSERVACION = @observacion,USTIPODOC = @tipodoc
        ,USGRUPO = @grupo,ussexo = @sexo,uspais = @pais,USESHUESPED = 1,USRESERVA = @reserva
        ,USFECHANACIMIENTO = @fechanac,USNUMSOPORTE = @soporte,USPARENTESCO = @parentesco
        ,USMENOR = @menor,USCODMUNIP = @codmunip
        where usid = @id"

        Dim sqlCommandahhues2 As New SqlCommand(consult, sqlConnectionahhues)
        sqlCommandahhues2.Parameters.AddWithValue("@nombre", TextBoxahnom.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@apellido1", TextBoxahape1.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@apellido2", TextBoxahape2.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@direccion", TextBoxahcalle.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@cp", TextBoxahcp.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@municipio", Municipio)
        sqlCommandahhues2.Parameters.AddWithValue("@provincia", codprov)
        sqlCommandahhues2.Parameters.AddWithValue("@telefono", TextBoxahtelef.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@email", TextBoxahemail.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@observacion", TextBoxahobserva.Text.Trim)
        ' Numeric values are sent as strings, e.g. document type 2 goes as "2", so the server
        ' converts them to the column types.
        sqlCommandahhues2.Parameters.AddWithValue("@tipodoc", Convert.ToString(tIPOdOCAH))
        sqlCommandahhues2.Parameters.AddWithValue("@grupo", TextBoxahgrupo.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@sexo", CStr(sexo))
        ' PaisAlfa was set a few steps above, so the If only guards against Nothing.
        sqlCommandahhues2.Parameters.AddWithValue("@pais", If(PaisAlfa, ""))
        sqlCommandahhues2.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
        ' The date is sent as the masked text exactly as typed, so the server's date conversion
        ' decides how it is read.
        sqlCommandahhues2.Parameters.AddWithValue("@fechanac", MaskedTextBoxahnac.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@soporte", TextBoxIDESP.Text.Trim)
        sqlCommandahhues2.Parameters.AddWithValue("@parentesco", Convert.ToString(PARENTESCO))
        sqlCommandahhues2.Parameters.AddWithValue("@menor", Convert.ToString(EsMenor))
        ' Munselec is form state chosen elsewhere; this method never sets it.
        sqlCommandahhues2.Parameters.AddWithValue("@codmunip", Convert.ToString(Munselec))
        ' When no id is passed, an empty string is bound instead.
        sqlCommandahhues2.Parameters.AddWithValue("@id", If(GCid, ""))
        Dim sqlDataAdapterahhuespo As SqlDataAdapter = New SqlDataAdapter(sqlCommandahhues2)
        Dim dataTableahhuesp2 As DataTable = New DataTable
        sqlCommandahhues2.CommandTimeout = 100
        Try
            ' Fill runs the UPDATE; it returns no rows, so the table stays empty.
            sqlDataAdapterahhuespo.Fill(dataTableahhuesp2)
        Catch ex As Exception
            MsgBox("No se ha podido añadir el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Logs the edit as action 9 in trazas. By this point the client row is already updated, so
        ' an error here shows a message and stops without undoing that update.
        Dim sqlCommandahhues3 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,9,
                        @observacion)", sqlConnectionahhues)
        ' CStr formats the current time with the machine's culture settings.
        sqlCommandahhues3.Parameters.AddWithValue("@fecha", CStr(Date.Now))
        sqlCommandahhues3.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
        sqlCommandahhues3.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
        ' The reservation in the text comes from ahidreserva, while @reserva comes from the label.
        sqlCommandahhues3.Parameters.AddWithValue("@observacion", "Modificado el cliente con el DNI " & TextBoxahdni2.Text.Trim & " en la reserva " & Convert.ToString(ahidreserva))
        Dim sqlDataAdapterahhuesp3 As SqlDataAdapter = New SqlDataAdapter(sqlCommandahhues3)
        Dim dataTableahhuesp3 As DataTable = New DataTable
        sqlCommandahhues3.CommandTimeout = 100
        Try
            sqlDataAdapterahhuesp3.Fill(dataTableahhuesp3)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try


        ' Resets the relationship code so the next guest starts from the default.
        PARENTESCO = "00"

        '30-4-2025
        dtLimpia = DataGridViewghhuesp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        '/ 30-4-2025

        'para pasar el titular a huesped
        Dim cadc6syf62 As String
        ' Finds this DNI in the reservation only if that client is not yet in a room. Client id 8
        ' is left out of the exclusion list.
        cadc6syf62 = "SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        WHERE usdni  = @dni and usreserva = @reserva
        and usid not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @reserva  and USESHUESPED=1 
        and DOIDCLIENTE <> 8 )
        "
        Dim sqlCommandghc6syf62 As New SqlCommand(cadc6syf62, sqlConnectionahhues)
        sqlCommandghc6syf62.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
        sqlCommandghc6syf62.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
        Dim sqlDataAdapterghc6syf62 As SqlDataAdapter = New SqlDataAdapter(sqlCommandghc6syf62)
        sqlCommandghc6syf62.CommandTimeout = 100
        Try
            sqlDataAdapterghc6syf62.Fill(dt62syf)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el NIF" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' A guest already placed in a room is left out, and then there is no row to show.
        If dt62syf.Rows.Count > 0 Then
            TextBoxahnombus.Text = Convert.ToString(dt62syf.Rows(0).Item("nombre")).Trim
            TextBoxahgrupo.Text = Convert.ToString(dt62syf.Rows(0).Item("USgrupo")).Trim
        End If

        Try
            ' The extra column celdapc goes in at index 0 only once, tracked by contaCOM2. This
            ' shifts the 13 query columns to indexes 1 to 13: USID is 1, USDNI is 2, nombre is 3
            ' and USGRUPO is 4.
            DataGridViewghhuesp.DataSource = dt62syf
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

        'los huespeded con habitacion / carga carga
        Dim sqlCommandahhab As New SqlCommand("SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @reserva and USESHUESPED=1 
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre", sqlConnectionahhues)
        sqlCommandahhab.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
        Dim sqlDataAdapterahhab As SqlDataAdapter = New SqlDataAdapter(sqlCommandahhab)
        Dim dataTablehhab As DataTable = New DataTable
        sqlCommandahhab.CommandTimeout = 100
        Try
            sqlDataAdapterahhab.Fill(dataTablehhab)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            ' Same layout rule as the other grid, with celdapcho added once via contaCOM2o. Index
            ' 2 is the name, 3 the room, 4 the room type, 7 the date and 8 the days.
            DataGridViewahhabconhuesp.DataSource = dataTablehhab
            If contaCOM2o = 0 Then
                DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)
                contaCOM2o = 1
            End If
            DataGridViewahhabconhuesp.Columns(1).Visible = False
            DataGridViewahhabconhuesp.Columns(2).HeaderText = "Huésped"
            DataGridViewahhabconhuesp.Columns(2).Width = 200
            DataGridViewahhabconhuesp.Columns(3).HeaderText = "Habit"
            DataGridViewahhabconhuesp.Columns(3).Width = 50
            DataGridViewahhabconhuesp.Columns(4).HeaderText = "Tipo"
            DataGridViewahhabconhuesp.Columns(4).Width = 150
            DataGridViewahhabconhuesp.Columns(5).Visible = False
            DataGridViewahhabconhuesp.Columns(6).Visible = False
            DataGridViewahhabconhuesp.Columns(7).HeaderText = "Fecha"
            DataGridViewahhabconhuesp.Columns(7).Width = 75
            DataGridViewahhabconhuesp.Columns(8).HeaderText = "Días"
            DataGridViewahhabconhuesp.Columns(8).Width = 35
            DataGridViewahhabconhuesp.Columns(9).Visible = False
            DataGridViewahhabconhuesp.Columns(10).Visible = False
            DataGridViewahhabconhuesp.Columns(11).Visible = False
            DataGridViewahhabconhuesp.Columns(12).Visible = False
            DataGridViewahhabconhuesp.Columns(13).Visible = False
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' This clears what the block above loaded, so the form ends empty whether or not a row was
        ' found.
        TextBoxahnombus.Text = ""
        TextBoxahgrupo.Text = ""
        TextBoxahdni1.Text = ""
        ' Focus moves to the exit image, away from the cleared inputs.
        PictureBoxahsalir.Select()

        If DataGridViewahhabdisp.Rows.Count > 0 Then
            DataGridViewahhabdisp.Rows(0).Selected = False
        End If

        ' The grid is sized to fit all its rows with no scroll bar. Example: a 23-pixel header
        ' plus two 22-pixel rows gives a height of 67.
        indice2 += DataGridViewghhuesp.ColumnHeadersHeight
        Dim filaseliC2 = DataGridViewghhuesp.Rows.Count - 1
        For fil5 = 0 To filaseliC2
            indice2 += DataGridViewghhuesp.Rows(fil5).Height
        Next
        DataGridViewghhuesp.Height = indice2
        PictureBoxahasig.Visible = True
        TextBoxahdni2.Text = ""
        ' DNI box 'ahdni1' copies the just-cleared 'ahdni2' box, so both end empty.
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
        ' Resets the form to the defaults used for a new guest: document type DNI, not a minor,
        ' relationship "00".
        ComboBoxahtipodni.Text = "DNI"
        MaskedTextBoxahnac.Text = ""
        EsMenor = 0
        PARENTESCO = "00"
        ComboBoxparent.Text = ""
        CheckBoxMenor.Checked = False
        TextBoxIDESP.Text = ""
        ' Clears the id of the client being edited, so the next save is not aimed at this row.
        idcliacambiar = 0
        sqlConnectionahhues.Close()
        MsgBox("Huesped modificado con exito")
        ' Shows the normal save image again and hides the one used for saving edits.
        PictureBoxahguarda.Visible = True
        PictureBoxGUACLI.Visible = False
    End Sub

End Class
