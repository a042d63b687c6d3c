' Drives the guest-adding form: the document type picks a numeric code and locks or frees the
' country, the search boxes filter dt62syf through its DefaultView, a checkbox hides full rooms,
' and Button1 reloads the current reservation's guests into dt62syf and binds them to the guest
' grid. dt62syf is the state these handlers share: Button1_Click fills it and binds it, and the
' two TextChanged handlers filter its view. contaCOM2 and celdapc keep the extra grid column from
' being added twice. ahidreserva selects the reservation both queries use.
Imports System.Data.SqlClient
Imports System.ComponentModel
Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the chosen document type to a code in tIPOdOCAH (CIF 1, DNI 2, NIE 3, Pasaporte 4). The
    ''' Spanish documents force the country to España and lock it, while Pasaporte clears and
    ''' unlocks it. Any other text leaves both the code and the country as they were.
    ''' </summary>
    Private Sub ComboBoxahtipodni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxahtipodni.SelectedIndexChanged
        Dim combo As String = ComboBoxahtipodni.Text
        Select Case combo
            Case "CIF"
                tIPOdOCAH = 1
                ComboBoxahpais.Text = "España"
                ComboBoxahpais.Enabled = False
            Case "DNI"
                tIPOdOCAH = 2
                ComboBoxahpais.Text = "España"
                ComboBoxahpais.Enabled = False
            Case "NIE"
                tIPOdOCAH = 3
                ComboBoxahpais.Text = "España"
                ComboBoxahpais.Enabled = False
            Case "Pasaporte"
                tIPOdOCAH = 4
                ComboBoxahpais.Text = ""
                ComboBoxahpais.Enabled = True
        End Select
        ' Puts the caret at the end of the country text with nothing selected.
        ComboBoxahpais.SelectionStart = ComboBoxahpais.Text.Length
        ComboBoxahpais.SelectionLength = 0
        ComboBoxahpais.BackColor = Color.White
    End Sub
    Private Sub PictureBoxahsalir_Click(sender As Object, e As EventArgs) Handles PictureBoxahsalir.Click
        Me.Close()
    End Sub
    Private Sub AgregarHuespedes_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        MyBase.Dispose()
    End Sub
    Private Sub TextBoxahnombus_TextChanged(sender As Object, e As EventArgs) Handles TextBoxahnombus.TextChanged
        ' Each assignment replaces the whole RowFilter, so the name and group searches do not
        ' combine. EscapaLike keeps typed quotes and wildcards literal.
        dt62syf.DefaultView.RowFilter = " nombre LIKE '%" & EscapaLike(TextBoxahnombus.Text) & "%'"
    End Sub
    Private Sub TextBoxahgrupobus_TextChanged(sender As Object, e As EventArgs) Handles TextBoxahgrupobus.TextChanged
        dt62syf.DefaultView.RowFilter = " USGRUPO LIKE '%" & EscapaLike(TextBoxahgrupobus.Text) & "%'"
    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Panelahp2.Visible = False
        Panelahp1.Visible = False
    End Sub
    ''' <summary>
    ''' A room counts as full when HACAPACIDAD equals Ocupado. Checking the box hides full rooms and
    ''' unchecking shows them again. Row 0 is never hidden.
    ''' </summary>
    Private Sub CheckBoxahvercomp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxahvercomp.CheckedChanged
        Dim filas As Integer
        filas = DataGridViewahhabdisp.Rows.Count - 1
        For pasada = 0 To filas
            If DataGridViewahhabdisp.Rows(pasada).Cells("HACAPACIDAD").Value = DataGridViewahhabdisp.Rows(pasada).Cells("Ocupado").Value Then
                If CheckBoxahvercomp.Checked Then
                    If pasada > 0 Then
                        DataGridViewahhabdisp.Rows(pasada).Visible = False
                    End If
                Else
                    DataGridViewahhabdisp.Rows(pasada).Visible = True
                End If
            End If
        Next
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Fill appends rows to an existing table, so the table bound to the grid is emptied first.
        ' After one load that table is dt62syf, so rows do not pile up on repeated clicks.
        dtLimpia = DataGridViewghhuesp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        Using conexionsync As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        conexionsync.Open()
        If conexionsync.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When CheckBoxqhyas is checked, guests already in DETALLEOCUPACION for this reservation
        ' are left out, except DOIDCLIENTE 8.
        Dim filtraexistencia = " and usid not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @doidreserva and USESHUESPED=1 and DOIDCLIENTE <> 8)"
        If CheckBoxqhyas.Checked = False Then filtraexistencia = ""
        Dim comand As SqlCommand
        comand = New SqlCommand("SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES 
        where USESHUESPED=1 " & filtraexistencia & " AND USRESERVA = @usreserva order by rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) " _
    , conexionsync)
        ' The same reservation id feeds both parameters. It goes in as a string for @doidreserva
        ' and unchanged for @usreserva.
        comand.Parameters.AddWithValue("@doidreserva", Convert.ToString(ahidreserva))
        comand.Parameters.AddWithValue("@usreserva", ahidreserva)
        Dim Adapter As New SqlDataAdapter(comand)
        comand.CommandTimeout = 100
        Try
            Adapter.Fill(dt62syf)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el NIF" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' With no guests, the search boxes are cleared and the grid is left unbound.
        If dt62syf.Rows.Count = 0 Then
            MsgBox("No hay ningun cliente disponible de esta reserva", MsgBoxStyle.Critical)
            TextBoxahnombus.Text = ""
            TextBoxahgrupo.Text = ""
            TextBoxahdni1.Text = ""
            Exit Sub
        End If
        ' Setting TextBoxahnombus fires its TextChanged handler, which filters dt62syf by this
        ' name. Clearing the box further down widens the filter to '%%' again.
        TextBoxahnombus.Text = Convert.ToString(dt62syf.Rows(0).Item("nombre")).Trim
        TextBoxahgrupo.Text = Convert.ToString(dt62syf.Rows(0).Item("USgrupo")).Trim
        Try
            DataGridViewghhuesp.DataSource = dt62syf
            ' celdapc is inserted at index 0 only once, which shifts the query columns by one.
            ' Index 1 is USID, 2 USDNI, 3 nombre and 4 USGRUPO, and 5 to 13 are the nine remaining
            ' query columns, all hidden.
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
            MsgBox("No se ha podido obtener los datos de los huéspedes" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Dim totalh As Integer
        TextBoxahnombus.Text = ""
        TextBoxahgrupo.Text = ""
        TextBoxahdni1.Text = ""
        PictureBoxahsalir.Select()
        If DataGridViewahhabdisp.Rows.Count > 0 Then DataGridViewahhabdisp.Rows(0).Selected = False
        ' The grid height is the header height plus every row's height, so all rows show without
        ' scrolling. For example, a 23-pixel header and three 22-pixel rows give 89.
        totalh = totalh + DataGridViewghhuesp.ColumnHeadersHeight
        For r As Integer = 0 To DataGridViewghhuesp.Rows.Count - 1
            totalh = totalh + DataGridViewghhuesp.Rows(r).Height
        Next
        DataGridViewghhuesp.Height = totalh
        PictureBoxahasig.Visible = True
        ListBoxahgrupo2.Visible = False
        conexionsync.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Escapes text for a DataColumn LIKE expression. A single quote is doubled so the string
    ''' literal stays closed, and [, ], * and % are wrapped in brackets so they match literally. For
    ''' example, "O'Neil" becomes "O''Neil" and "50%" becomes "50[%]".
    ''' </summary>
    Private Function EscapaLike(texto As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In texto
            Select Case c
                Case "'"c
                    sb.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function
End Class
