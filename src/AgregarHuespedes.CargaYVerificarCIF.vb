' Loads the data behind a form that assigns guests to the rooms of one reservation, and checks
' Spanish tax identifiers. Load opens one connection and fills three grids in turn: candidate
' guests, rooms booked on the reservation and guests already placed in rooms. It also fills the
' relationship, province and country lists, then colours each room by how many placed guests it
' holds. The reservation id, PAX count and dates come from LasVariables, which must be set before
' the form loads. The shared table dt62syf backs the guest grid and is refilled by the NIF search
' handler.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the first character is one of the allowed letters, characters 2 to 8
    ''' are digits and the ninth matches the control character computed from those digits; input is
    ''' upper-cased first, so lower-case letters pass.
    ''' </summary>
    Public Function Verificar_CIF(ByVal valor As String) As Boolean


        'validamos CIFs españoles

        Dim val0, val1 As Integer
        Dim c0, c1, c2, c3 As String
        Dim letras As String = "ABCDEFGHKLMPQSX"

        valor = UCase(valor)

        ' Son 9 caracteres de longitud 
        ' 1 letra + 7 números + 1 letra ó número
        If Len(valor) < 9 OrElse Not (Mid(valor, 2, 7) Like "#######") Then
            ' Rejects short input before any Mid call; longer input gets through here, but then c2
            ' holds more than one character and can never equal c3, so the function returns False.
            Return False
        End If

        ' Primera letra correcta ?
        c0 = Mid(valor, 1, 1)
        c1 = Mid(valor, 2, 7)
        ' Mid without a length takes everything from position 9 to the end.
        c2 = Mid(valor, 9)

        If InStr(letras, c0) = 0 Then
            Return False
        End If

        'Calculamos el digito de control de CIF
        For s As Integer = 1 To 7
            ' Digits in even positions are added as they are; digits in odd positions are doubled
            ' and their two decimal digits summed. For example, 1234567 gives 2+6+1+5 = 14 from
            ' the odd positions and 2+4+6 = 12 from the even ones, 26 in all.
            If s Mod 2 = 0 Then
                val0 += CInt(Mid(c1, s, 1))
            Else
                val1 = CInt(Mid(c1, s, 1)) * 2
                val0 += val1 \ 10 + val1 Mod 10
            End If
        Next

        ' Maps the sum to a digit from 0 to 9: 26 gives (10 - 6) Mod 10 = 4, and a sum ending in 0
        ' gives 0 rather than 10.
        val0 = (10 - (val0 Mod 10)) Mod 10

        'Según la primera letra comprobamos si es control numérico o alfabético
        Select Case c0
            Case "K", "P", "Q", "S"
                'control alfabético
                If val0 = 0 Then val0 = 10
                ' Letter controls use 1 to 10 mapped to A to J (64 + n), so 4 becomes "D" and 0,
                ' first turned into 10, becomes "J".
                val0 = val0 + 64
                c3 = Chr(val0)
            Case "X"
                'control de NIEs
                c3 = Mid(CompruebaNIF(c1), 8, 1)
            Case Else
                'control numérico
                c3 = CStr(val0)
        End Select

        If c2 = c3 Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Each query step shows a message, closes the shared connection and leaves the handler if it
    ''' fails, so later grids stay empty; only the country step lets loading go on after an error.
    ''' </summary>
    Private Sub AgregarHuespedes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        celdapc.Name = "Selhu"
        celdapc.HeaderText = "S"
        celdapc.Width = 25

        celdapch.Name = "Selha"
        celdapch.HeaderText = "S"
        celdapch.Width = 25
        celdapcho.Name = "Selho"
        celdapcho.HeaderText = "S"
        celdapcho.Width = 25

        Labelahidres.Text = LasVariables.ahidreserva
        LabelahPAX.Text = LasVariables.ahPAX
        Labelahhasta.Text = LasVariables.ahfechafin
        Labelahdesde.Text = LasVariables.ahfechaini


        ' conexion 
        Dim conshercoh = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        ' ABRO CONEXION
        conshercoh.Open()
        ' The empty Then branch means only a connection that is not open reaches the message and
        ' exit.
        If conshercoh.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' When the checkbox is checked, guests already placed on this reservation are left out,
        ' except client 8; otherwise the clause is dropped, and the @idreserva parameter added
        ' below then goes unused.
        Dim differenttelreserva = " and usid not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @idreserva and USESHUESPED=1 and DOIDCLIENTE <> 8 )"
        If CheckBoxqhyas.Checked = False Then
            differenttelreserva = ""
        End If
        Dim cmdhu As New SqlCommand("SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        where USESHUESPED=1 " & differenttelreserva & " and usreserva = @usreserva order by rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ", conshercoh)
        cmdhu.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))
        cmdhu.Parameters.AddWithValue("@usreserva", Labelahidres.Text.Trim())

        Dim dah As New SqlDataAdapter(cmdhu)
        cmdhu.CommandTimeout = 100

        Try
            ' Fill adds rows to the field dt62syf without clearing it first.
            dah.Fill(dt62syf)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el listado" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try

        Try

            DataGridViewghhuesp.DataSource = dt62syf
            ' The flag makes sure the selection column object is inserted only once. Because it
            ' sits at index 0, every SQL column moves up by one: USID is at 1, USDNI at 2, and
            ' USEMPRESA through USTIPODOC at 5 to 13.
            If contaCOM2 = 0 Then
                DataGridViewghhuesp.Columns.Insert(0, celdapc)
                contaCOM2 = 1
            End If

            ' These index-based settings depend on the column order in the SELECT above; adding or
            ' reordering SQL columns shifts which column is hidden or renamed.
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
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try


        ' habitaciones asignadas a la reserva

        Dim cmdgh2 As New SqlCommand("SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @idreserva
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
        order by DRESHABITACION", conshercoh)
        cmdgh2.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))

        Dim dah2 As New SqlDataAdapter(cmdgh2)
        Dim dt8h2 As New DataTable
        cmdgh2.CommandTimeout = 100
        Try
            dah2.Fill(dt8h2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try

        Try
            DataGridViewahhabdisp.DataSource = dt8h2
            If contaCOM2h = 0 Then
                DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                contaCOM2h = 1
            End If
            DataGridViewahhabdisp.Columns(1).HeaderText = "Habit"
            DataGridViewahhabdisp.Columns(1).Width = 40
            DataGridViewahhabdisp.Columns(2).HeaderText = "PAX"
            DataGridViewahhabdisp.Columns(2).Width = 30
            DataGridViewahhabdisp.Columns(3).HeaderText = "Ocp"
            DataGridViewahhabdisp.Columns(3).Width = 30
            DataGridViewahhabdisp.Columns(4).HeaderText = "Sup"
            DataGridViewahhabdisp.Columns(4).Width = 30
            DataGridViewahhabdisp.Columns(5).HeaderText = "Cun"
            DataGridViewahhabdisp.Columns(5).Width = 30
            DataGridViewahhabdisp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones asignadas a esta reserva" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try


        ' The join to the reservation detail can return several rows for one occupancy; grouping
        ' with MAX(DRESPRECIO) folds them into one row per guest and room.
        Dim cmdhuho As New SqlCommand("SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @idreserva and USESHUESPED=1 
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre", conshercoh)
        cmdhuho.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))

        Dim dahuho As New SqlDataAdapter(cmdhuho)
        Dim dtUHHO As New DataTable
        cmdhuho.CommandTimeout = 100

        Try
            dahuho.Fill(dtUHHO)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try

        Try
            ' After the selection column is inserted, nombre is at 2, the room at 3, the room type
            ' at 4, DOFECHA at 7 and DODIAS at 8; the rest stay hidden.
            DataGridViewahhabconhuesp.DataSource = dtUHHO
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
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try


        ' tipos de parentesco

        Dim cmdturist As New SqlCommand("SELECT PACODIGO,PANOMBRE FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOPARENTESCO] order by PANOMBRE", conshercoh)


        Dim datur As New SqlDataAdapter(cmdturist)
        Dim dttur3 As New DataTable
        cmdturist.CommandTimeout = 100

        Try
            datur.Fill(dttur3)
        Catch ex As Exception
            MsgBox("No se ha podido meter los parentescos" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try

        With ComboBoxparent
            .DataSource = dttur3
            .DisplayMember = "PANOMBRE"
            .ValueMember = "PACODIGO"
            ' Clearing Text after binding leaves the combo showing nothing instead of the first
            ' item.
            .Text = ""
        End With


        ' provincias 

        Dim cmdprovi As New SqlCommand("SELECT PROVCOD,PROVPROVINCIA
        FROM SHERCOGESTIONHOTEL.dbo.PROVINCIAS
        ORDER BY PROVPROVINCIA", conshercoh)


        Dim dapro3 As New SqlDataAdapter(cmdprovi)
        Dim dtpro3 As New DataTable
        cmdprovi.CommandTimeout = 100

        Try
            dapro3.Fill(dtpro3)
        Catch ex As Exception
            MsgBox("No se ha podido meter las provincias" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try

        With ComboBoxahprov
            .DataSource = dtpro3
            .DisplayMember = "PROVPROVINCIA"
            .ValueMember = "PROVCOD"
            .Text = ""
        End With


        ' contamos el numero de PAX
        Dim cuantospaxsinagg As Integer = 0
        ' Ends equal to the number of grid rows, that is, guests already placed on the
        ' reservation.
        For Each row As DataGridViewRow In DataGridViewahhabconhuesp.Rows
            cuantospaxsinagg = cuantospaxsinagg + 1
        Next
        LabelahPAXSinAg.Text = cuantospaxsinagg

        ' colocamos los pax con habitacion
        Dim pax1 As Integer = 0
        ' For each booked room, pax1 counts the placed guests whose room matches. Exactly one of
        ' the three tests fires per match, so Ocupado ends equal to the match count and the colour
        ' reflects the last comparison. For example, with capacity 2, one guest gives orange, two
        ' give green and three give red. Rooms with no guests keep their default colour.
        For Each row1 As DataGridViewRow In DataGridViewahhabdisp.Rows
            Dim rooman = row1.Cells("DRESHABITACION").Value
            Dim capacidad = row1.Cells("HACAPACIDAD").Value

            For Each rowho As DataGridViewRow In DataGridViewahhabconhuesp.Rows

                ' The values are compared as Objects, so VB late binding converts the room number
                ' to the integer that try_CAST produced.
                If row1.Cells("DRESHABITACION").Value = rowho.Cells("DONUMHABIACION").Value Then
                    pax1 = pax1 + 1
                    If row1.Cells("HACAPACIDAD").Value = pax1 Then
                        row1.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                        row1.Cells("Ocupado").Value += 1
                    End If
                    If row1.Cells("HACAPACIDAD").Value > pax1 Then
                        row1.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                        row1.Cells("Ocupado").Value += 1
                    End If
                    If row1.Cells("HACAPACIDAD").Value < pax1 Then
                        row1.Cells("DRESHABITACION").Style.BackColor = Color.Red
                        row1.Cells("Ocupado").Value += 1
                    End If
                End If

            Next rowho
            ' Resets the count so that each room's guests are counted from zero.
            pax1 = 0
        Next row1

        PictureBoxahsalir.Select()

        If DataGridViewahhabdisp.Rows.Count > 0 Then
            DataGridViewahhabdisp.Rows(0).Selected = False
        End If

        If DataGridViewahhabconhuesp.Rows.Count > 0 Then
            PictureBoxahdesag.Visible = True
            PictureBoxbtnelim.Visible = True
        End If


        ' Header height plus every row height; assigned to the grid's height at the end so that
        ' all placed guests show without a scrollbar.
        Dim alturatot = 0
        alturatot = alturatot + DataGridViewahhabconhuesp.ColumnHeadersHeight
        For i As Integer = 0 To DataGridViewahhabconhuesp.Rows.Count - 1
            alturatot = alturatot + DataGridViewahhabconhuesp.Rows(i).Height
        Next i

        ' pais 2
        ' Cargar lista de países desde la tabla PAISESALFA
        Try
            ' Uses its own connection inside Using, so it is closed even if the query fails;
            ' dtPaises is a field and keeps any rows from earlier fills.
            Using concCompro As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
                concCompro.Open()
                Dim cmdPaises As New SqlCommand("
                    SELECT PALFA3, PNOMBRE 
                    FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA]
                    ORDER BY PNOMBRE", concCompro)
                Dim daPaises As New SqlDataAdapter(cmdPaises)
                daPaises.Fill(dtPaises)
            End Using

            ' Llenar ComboBox de países
            ComboBoxahpais.Items.Clear()
            For Each row As DataRow In dtPaises.Rows
                ' Only trimmed names are added, with no value member, so code reading this combo
                ' gets the country name, not the PALFA3 code.
                ComboBoxahpais.Items.Add(row("PNOMBRE").ToString().Trim())
            Next

            With ComboBoxahpais
                .DropDownStyle = ComboBoxStyle.DropDown
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.ListItems
                .Text = "España"  ' Valor por defecto
                ' Selects the default only if an item matches it exactly; otherwise the typed text
                ' stays without a selected index.
                Dim indice As Integer = .FindStringExact("España")
                If indice >= 0 Then
                    .SelectedIndex = indice
                End If
            End With
            ' Puts the caret after the default text so typing appends to it instead of replacing
            ' it.
            ComboBoxahpais.SelectionStart = ComboBoxahpais.Text.Length
            ComboBoxahpais.SelectionLength = 0
        Catch ex As Exception
            MessageBox.Show("Error al cargar países: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' pais 2

        ComboBoxahpais.Focus()

        ' The normal-path close; every earlier exit closes the connection in its own catch block.
        conshercoh.Close()

        DataGridViewahhabconhuesp.Height = alturatot



    End Sub



    ''' <summary>
    ''' Shows both entry panels, hides the group list and resets the group text and the country
    ''' combo's background colour.
    ''' </summary>
    Private Sub PictureBoxahnuevohu_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxahnuevohu.Click

        Panelahp2.Visible = True
        Panelahp1.Visible = True
        ListBoxahgrupo2.Visible = False


        TextBoxahgrupo.Text = ""
        ComboBoxahpais.BackColor = Color.White


    End Sub

    ''' <summary>
    ''' Looks up a single guest by the NIF typed in TextBoxahdni1, leaving out clients already
    ''' placed on this reservation except client 8.
    ''' </summary>
    Private Sub ButtonNRBUSCANIF_Click(sender As Object, e As EventArgs)
        ' While the grid is still bound to dt62syf, as Load leaves it, clearing the bound table
        ' first means the Rows.Count test below sees only this search's results.
        dtLimpia = DataGridViewghhuesp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If


        ' conexion 
        Dim conshercoh = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        ' ABRO CONEXION
        conshercoh.Open()
        If conshercoh.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim cmdhuLA2 As New SqlCommand("SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        WHERE USdni = @usdni and USESHUESPED=1
        and usid not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @idreserva
                and DOIDCLIENTE <> 8 )", conshercoh)
        cmdhuLA2.Parameters.AddWithValue("@usdni", TextBoxahdni1.Text.Trim())
        cmdhuLA2.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))


        Dim dahuLA2 As New SqlDataAdapter(cmdhuLA2)


        cmdhuLA2.CommandTimeout = 100

        Try
            dahuLA2.Fill(dt62syf)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el NIF" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conshercoh.Close()
            Exit Sub
        End Try
        ' An empty result clears the name, group and NIF boxes; otherwise the name of the first
        ' match is shown, even if several clients share the NIF.
        If dt62syf.Rows.Count = 0 Then
            MsgBox("No hay ningun cliente con ese NIF/CIF o ya esta asignado", MsgBoxStyle.Critical)
            TextBoxahnombus.Text = ""
            TextBoxahgrupo.Text = ""
            TextBoxahdni1.Text = ""
            conshercoh.Close()
        Else
            TextBoxahnombus.Text = Convert.ToString(dt62syf.Rows(0)("nombre")).Trim()
            TextBoxahgrupo.Text = ""
            PictureBoxahsalir.Select()
            If DataGridViewahhabdisp.Rows.Count > 0 Then
                DataGridViewahhabdisp.Rows(0).Selected = False
            End If
            conshercoh.Close()
        End If
    End Sub
End Class
