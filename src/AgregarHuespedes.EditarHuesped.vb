' Loads a guest's stored record for the current reservation into this form's edit fields, and
' connects two grid double-clicks and a save icon to that edit flow. Double-clicking a row in
' either grid reads its USDNI cell and passes it, with LasVariables.ahidreserva, to RellenaCli,
' then swaps the save icons and shows the edit panels. RellenaCli opens one connection, fetches
' the client joined to occupancy detail, and copies the first row into the controls and
' idcliacambiar. It then reuses the open connection for the country and relationship lookups, and
' for province and municipality lookups when the country is Spain. The save icon hands
' idcliacambiar to GuardaCambiosCli, so a guest must be loaded before saving.
Imports System.Data.SqlClient


Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit after the connection opens shows a message, resets the cursor and closes
    ''' the connection before returning.
    ''' </summary>
    Private Sub RellenaCli(GCNIF As String, GCRes As String)

        Dim GCConexion As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ' An open failure is swallowed here and detected by the State check below, which then
        ' shows the connection message and exits.
        Try
            GCConexion.Open()
        Catch ex As Exception
        End Try

        If GCConexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' The WHERE test on DOIDRESERVA drops rows the left join left unmatched, so only clients
        ' with an occupancy row in this reservation are returned; when several match, only row 0
        ' is used.
        Dim sqlCliGC = "SELECT * from clientes left join DETALLEOCUPACION on usid = DOIDCLIENTE
        where USDNI = @dni and DOIDRESERVA = @res"

        Dim comCliGC = New SqlCommand(sqlCliGC, GCConexion)
        ' Nothing is replaced by an empty string so both parameters always carry a value.
        comCliGC.Parameters.AddWithValue("@dni", If(GCNIF, ""))
        comCliGC.Parameters.AddWithValue("@res", If(GCRes, ""))
        Dim adapCliGC = New SqlDataAdapter(comCliGC)
        Dim DTCliGC = New DataTable()
        comCliGC.CommandTimeout = 100
        Try
            adapCliGC.Fill(DTCliGC)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            GCConexion.Close()
            Exit Sub
        End Try

        If DTCliGC.Rows.Count = 0 Then

            MsgBox("No se ha podido obtener los datos de este hospedado", vbCritical)
            Me.Cursor = Cursors.Default
            GCConexion.Close()
            Exit Sub
        End If

        TextBoxahnom.Text = Convert.ToString(DTCliGC.Rows(0).Item("USNOMBRE")).Trim
        TextBoxahape1.Text = Convert.ToString(DTCliGC.Rows(0).Item("USAPELLIDO1")).Trim
        TextBoxahape2.Text = Convert.ToString(DTCliGC.Rows(0).Item("USAPELLIDO2")).Trim
        TextBoxahgrupo.Text = Convert.ToString(DTCliGC.Rows(0).Item("USGRUPO")).Trim

        TextBoxahemp.Text = Convert.ToString(DTCliGC.Rows(0).Item("USEMPRESA")).Trim
        TextBoxahtelef.Text = Convert.ToString(DTCliGC.Rows(0).Item("USTELEFONOMOVIL")).Trim
        TextBoxahemail.Text = Convert.ToString(DTCliGC.Rows(0).Item("USEMAIL")).Trim
        TextBoxahdni2.Text = Convert.ToString(DTCliGC.Rows(0).Item("USDNI")).Trim
        ' Both document boxes show the same stored USDNI value.
        TextBoxahdni1.Text = TextBoxahdni2.Text
        TextBoxahcalle.Text = Convert.ToString(DTCliGC.Rows(0).Item("USDIRECCION")).Trim
        TextBoxahcp.Text = Convert.ToString(DTCliGC.Rows(0).Item("USCP")).Trim
        TextBoxahloc.Text = Convert.ToString(DTCliGC.Rows(0).Item("USMUNICIPIO")).Trim


        TextBoxahprov.Text = Convert.ToString(DTCliGC.Rows(0).Item("USPROVINCIA")).Trim

        TextBoxahobserva.Text = Convert.ToString(DTCliGC.Rows(0).Item("USOBSERVACION")).Trim
        MaskedTextBoxahnac.Text = Convert.ToString(DTCliGC.Rows(0).Item("USFECHANACIMIENTO")).Trim
        TextBoxIDESP.Text = Convert.ToString(DTCliGC.Rows(0).Item("USNUMSOPORTE")).Trim
        ' The save icon checks this key, and GuardaCambiosCli receives it.
        idcliacambiar = Convert.ToString(DTCliGC.Rows(0).Item("USID")).Trim


        ' Only the text "1" maps to Mujer; anything else, including an empty value, shows Hombre.
        If Convert.ToString(DTCliGC.Rows(0).Item("USSEXO")).Trim = "1" Then
            ComboBoxahsexo.Text = "Mujer"
        Else
            ComboBoxahsexo.Text = "Hombre"
        End If


        ' USMENOR bit
        If Convert.ToString(DTCliGC.Rows(0).Item("USMENOR")).Trim = "0" OrElse String.Equals(Convert.ToString(DTCliGC.Rows(0).Item("USMENOR")).Trim, "False", StringComparison.OrdinalIgnoreCase) Then
            ' A bit column converts to "True" or "False", so both "0" and "False" clear the box,
            ' while "True" or "1" checks it.
            CheckBoxMenor.Checked = False
        Else
            CheckBoxMenor.Checked = True
        End If

        ' A code outside 1 to 4 leaves the combo's previous text in place.
        Select Case Convert.ToString(DTCliGC.Rows(0).Item("USTIPODOC")).Trim


            Case "1"
                ComboBoxahtipodni.Text = "CIF"
            Case "2"
                ComboBoxahtipodni.Text = "DNI"
            Case "3"
                ComboBoxahtipodni.Text = "NIE"
            Case "4"
                ComboBoxahtipodni.Text = "Pasaporte"
        End Select

        ' Looks up the country name whose PALFA3 equals the stored USPAIS. If the query fails,
        ' DTpais stays empty, so the not-found branch also runs and the combo is cleared.
        Dim sqlpais = "SELECT [PALFA3],[PNOMBRE]      
        FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA] where PALFA3 = @pais"


        Dim compai = New SqlCommand(sqlpais, GCConexion)
        compai.Parameters.AddWithValue("@pais", Convert.ToString(DTCliGC.Rows(0).Item("USPAIS")).Trim)
        Dim adappais = New SqlDataAdapter(compai)
        Dim DTpais = New DataTable()
        compai.CommandTimeout = 100
        Try
            adappais.Fill(DTpais)
        Catch ex As Exception
            MsgBox("No se ha podido meter rl pais" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
        End Try

        If DTpais.Rows.Count = 0 Then

            MsgBox("Pais no encontrado", vbCritical)
            Me.Cursor = Cursors.Default
            ComboBoxahpais.Text = ""
        Else
            ComboBoxahpais.Text = Convert.ToString(DTpais.Rows(0).Item("PNOMBRE")).Trim

        End If

        ' If no relationship row is found, ComboBoxparent keeps whatever text it already had.
        Dim comprentezco As New SqlCommand("SELECT [PACODIGO],[PANOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOPARENTESCO] WHERE [PACODIGO] = @parentesco", GCConexion)
        comprentezco.Parameters.AddWithValue("@parentesco", Convert.ToString(DTCliGC.Rows(0).Item("USPARENTESCO")).Trim)
        Dim Adapprentesco As New SqlDataAdapter(comprentezco)
        Dim DTparentesco As New DataTable()
        comprentezco.CommandTimeout = 100
        Try
            Adapprentesco.Fill(DTparentesco)
        Catch ex As Exception
            MsgBox("No se ha podido buscar el parentesco" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default

        End Try

        If DTparentesco.Rows.Count > 0 Then
            Dim parentesco = Convert.ToString(DTparentesco.Rows(0).Item("PANOMBRE")).Trim
            ComboBoxparent.Text = parentesco
        End If

        ' The branch depends on the exact name returned by the country lookup; a cleared or
        ' different name takes the Else path.
        If ComboBoxahpais.Text = "España" Then


            ' Matches the province by its stored name, not by code, so this only confirms the name
            ' exists. When no row is found, ComboBoxahprov keeps its earlier text, although
            ' TextBoxahprov already holds the stored value.
            Dim sqlprov = "SELECT PROVCOD,PROVPROVINCIA
        FROM SHERCOGESTIONHOTEL.dbo.PROVINCIAS where PROVPROVINCIA = @provincia
        ORDER BY PROVPROVINCIA"


            Dim comprov = New SqlCommand(sqlprov, GCConexion)
            comprov.Parameters.AddWithValue("@provincia", Convert.ToString(DTCliGC.Rows(0).Item("USPROVINCIA")).Trim)
            Dim adapprov = New SqlDataAdapter(comprov)
            Dim DTprov = New DataTable()
            comprov.CommandTimeout = 100
            Try
                adapprov.Fill(DTprov)
            Catch ex As Exception
                MsgBox("No se ha podido meter las provincias" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
            End Try

            If DTprov.Rows.Count = 0 Then

                MsgBox("Provincia no encontrada", vbCritical)
                Me.Cursor = Cursors.Default
            Else
                ComboBoxahprov.Text = Convert.ToString(DTprov.Rows(0).Item("PROVPROVINCIA")).Trim

            End If

            ' Codigomunp joins a two-digit province code and a three-digit municipality code, for
            ' example 8 and 19 give "08" + "019" = "08019". Only MPMUNICIPIO is read here, and
            ' matching by name alone takes the first row when several municipalities share that
            ' name.
            Dim sqlmunip = "SELECT FORMAT(MPCODPROV, '00') + FORMAT(MPCODMUCIP, '000') AS Codigomunp,MPMUNICIPIO
        FROM SHERCOGESTIONHOTEL.dbo.MUNICIPIOS 
        where MPMUNICIPIO  = @municipio 
        order by MPMUNICIPIO"


            Dim communp = New SqlCommand(sqlmunip, GCConexion)
            communp.Parameters.AddWithValue("@municipio", Convert.ToString(DTCliGC.Rows(0).Item("USMUNICIPIO")).Trim)
            Dim adapmunp = New SqlDataAdapter(communp)
            Dim DTmunp = New DataTable()
            communp.CommandTimeout = 100
            Try
                adapmunp.Fill(DTmunp)
            Catch ex As Exception
                MsgBox("No se ha podido meter los municipios" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
            End Try

            If DTmunp.Rows.Count = 0 Then

                MsgBox("Municipio no encontrada", vbCritical)
                Me.Cursor = Cursors.Default
            Else
                ComboBoxahmun.Text = Convert.ToString(DTmunp.Rows(0).Item("MPMUNICIPIO")).Trim

            End If
        Else


            ' Outside Spain the stored province and municipality text is copied as is, with no
            ' lookup.
            ComboBoxahprov.Text = Convert.ToString(DTCliGC.Rows(0).Item("USPROVINCIA")).Trim
            ComboBoxahmun.Text = Convert.ToString(DTCliGC.Rows(0).Item("USMUNICIPIO")).Trim

        End If


        ' Reached only after all lookups; lookup errors above show a message but do not stop the
        ' method.
        GCConexion.Close()

    End Sub


    ''' <summary>
    ''' A row or column index of -1 is a header cell, so the first test skips header double-clicks.
    ''' </summary>
    Private Sub DataGridViewghhuesp_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewghhuesp.CellMouseDoubleClick

        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

            Dim fila As DataGridViewRow
            fila = DataGridViewghhuesp.Rows(e.RowIndex)

            ' The cell value is an Object and is passed as the String document parameter of
            ' RellenaCli.
            Dim ReservaClickeada = fila.Cells("USDNI").Value

            RellenaCli(ReservaClickeada, LasVariables.ahidreserva)
            ' Swapping the icons makes the visible save action PictureBoxGUACLI, which updates the
            ' loaded guest instead of using PictureBoxahguarda.
            PictureBoxahguarda.Visible = False
            PictureBoxGUACLI.Visible = True

            Panelahp2.Visible = True
            Panelahp1.Visible = True
            ListBoxahgrupo2.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Same flow as the other grid handler, but for the grid of rooms with guests.
    ''' </summary>
    Private Sub DataGridViewahhabconhuesp_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewahhabconhuesp.CellMouseDoubleClick

        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then

            Dim fila As DataGridViewRow
            fila = DataGridViewahhabconhuesp.Rows(e.RowIndex)

            Dim ReservaClickeada = fila.Cells("USDNI").Value

            RellenaCli(ReservaClickeada, LasVariables.ahidreserva)
            PictureBoxahguarda.Visible = False
            PictureBoxGUACLI.Visible = True

            Panelahp2.Visible = True
            Panelahp1.Visible = True
            ListBoxahgrupo2.Visible = False

        End If

    End Sub
    Private Sub PictureBoxGUACLI_Click(sender As Object, e As EventArgs) Handles PictureBoxGUACLI.Click

        ' idcliacambiar stays 0 until RellenaCli loads a guest, so this stops a save with no guest
        ' selected.
        If idcliacambiar = 0 Then
            MessageBox.Show("hospedado no deleccionado")
        Else
            GuardaCambiosCli(idcliacambiar)
        End If

    End Sub

End Class
