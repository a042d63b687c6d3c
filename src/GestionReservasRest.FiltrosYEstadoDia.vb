' Manages the restaurant bookings list: editing a booking, choosing grouping and filter options,
' recolouring rows after a sort, closing the form, and showing the day's lunch total and whether
' the restaurant is open. Editing copies the chosen row into variables such as mridreservar and
' VerTrazasRt before ModificarResRest is shown. The list is then reloaded through
' PictureBoxretact_Click, which the filter boxes also call once a list is bound. The grouping
' boxes and each filter panel act as single-choice sets that keep one box checked. The lunch count
' and the closure check both use the date text taken from DateTimePickergrrt.
Partial Public Class GestionReservasRest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only restaurant rows can be edited. The first selected row of another kind stops the whole
    ''' handler with a message, so the list is not reloaded either. Each selected restaurant row
    ''' opens the edit dialog in turn, modally, after its values are copied.
    ''' </summary>
    Private Sub DataGridViewgrrt_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewgrrt.RowHeaderMouseDoubleClick

        For Each row As DataGridViewRow In DataGridViewgrrt.SelectedRows

            If row.Cells("habitacion").Value <> "Rest" Then
                MsgBox("Solo reservas de restaurante")
                Exit Sub
            End If
            mridreservar = row.Cells("RESRID").Value
            ' Keeps the first ten characters of the booking date's text, so any time part is
            ' dropped.
            mrfechar = Mid(row.Cells("RESRFECHARES").Value, 1, 10)
            mrPAXr = row.Cells("RESRPAX").Value
            ' A missing observation becomes an empty string, so the dialog never receives DBNull.
            If Not row.Cells("RESROBSERVACION").Value Is DBNull.Value Then
                mrobservar = row.Cells("RESROBSERVACION").Value
            Else
                mrobservar = ""
            End If

            mrnombrer = row.Cells("RESRNOMBRECOMPLETO").Value
            mrtelefr = row.Cells("RESRTELEFONO").Value
            mrcorreor = row.Cells("RESREMAIL").Value
            mrcomedor = row.Cells("COMNOMBRE").Value
            mrservicior = row.Cells("tipocomida").Value
            ' Convert.ToString turns a null hour into an empty string instead of failing.
            mrhorar = Convert.ToString(row.Cells("RESRHORA").Value)
            VerTrazasRt = row.Cells("RESRID").Value
            ModificarResRest.ShowDialog()
        Next
        ' The list shows the bookings as saved, so the next change starts from them.
        PictureBoxretact_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Checkpornumhab, Checkporresv and CheckBoxGupCant act as one choice. Checking any one
    ''' unchecks the other two, and when all three end up unchecked CheckBoxGupCant is checked
    ''' again, so a grouping is always chosen. Each change fires the matching handler: for example,
    ''' checking Checkpornumhab unchecks CheckBoxGupCant, whose handler then sees Checkpornumhab
    ''' still checked and changes nothing.
    ''' </summary>
    Private Sub Checkpornumhab_CheckedChanged(sender As Object, e As EventArgs) Handles Checkpornumhab.CheckedChanged
        If Checkpornumhab.Checked = True Then
            Checkporresv.Checked = False
            CheckBoxGupCant.Checked = False
        End If
        If CheckBoxGupCant.Checked = False And Checkporresv.Checked = False And Checkpornumhab.Checked = False Then
            CheckBoxGupCant.Checked = True
        End If
    End Sub
    Private Sub Checkporresv_CheckedChanged(sender As Object, e As EventArgs) Handles Checkporresv.CheckedChanged
        If Checkporresv.Checked = True Then
            Checkpornumhab.Checked = False
            CheckBoxGupCant.Checked = False
        End If
        If CheckBoxGupCant.Checked = False And Checkporresv.Checked = False And Checkpornumhab.Checked = False Then
            CheckBoxGupCant.Checked = True
        End If
    End Sub

    Private Sub CheckBoxGupCant_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGupCant.CheckedChanged
        If CheckBoxGupCant.Checked = True Then
            Checkpornumhab.Checked = False
            Checkporresv.Checked = False
        End If
        If CheckBoxGupCant.Checked = False And Checkporresv.Checked = False And Checkpornumhab.Checked = False Then
            CheckBoxGupCant.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The boxes of Panel8 (which bookings) and of Panel9 (which meal) each act as one choice, as the
    ''' grouping boxes above do: checking one unchecks the others of its panel, and unchecking the last
    ''' one checks the panel's "Ver todas" again. A list already shown is loaded again with the new filter.
    ''' </summary>
    Private Sub CheckBoxVer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVerTod.CheckedChanged, CheckBoxVerRest.CheckedChanged, CheckBoxVerHosp.CheckedChanged, CheckBoxVerTTodas.CheckedChanged, CheckBoxVerTDes.CheckedChanged, CheckBoxVerTCom.CheckedChanged, CheckBoxVerTCen.CheckedChanged
        Dim marcada As CheckBox = sender
        Dim grupo() As CheckBox = {CheckBoxVerTod, CheckBoxVerRest, CheckBoxVerHosp}
        ' A box that is not in Panel8's group is one of Panel9's meal boxes.
        If Array.IndexOf(grupo, marcada) < 0 Then
            grupo = {CheckBoxVerTTodas, CheckBoxVerTDes, CheckBoxVerTCom, CheckBoxVerTCen}
        End If
        If marcada.Checked = True Then
            For Each caja As CheckBox In grupo
                If caja IsNot marcada Then caja.Checked = False
            Next
            ' Reloads only once a list has been loaded; before that, only the boxes change.
            If DataGridViewgrrt.DataSource IsNot Nothing Then
                PictureBoxretact_Click(sender, e)
            End If
        ElseIf Array.TrueForAll(grupo, Function(caja) caja.Checked = False) Then
            ' The first box of each group is its "Ver todas" box. Checking it fires this handler
            ' again, which unchecks the rest and reloads the list.
            grupo(0).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Sorting a bound grid rebuilds its rows and drops the per-cell colours, so they are painted
    ''' again from the values that the load left in the rows.
    ''' </summary>
    Private Sub DataGridViewgrrt_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewgrrt.ColumnHeaderMouseClick
        ' State A paints the name, covers and meal cells white on black, and state N paints them
        ' red; other states keep the default style. The ENV cell is white on non-restaurant rows,
        ' red on restaurant rows marked PED, and green on the other restaurant rows.
        For Each row As DataGridViewRow In DataGridViewgrrt.Rows
            If row.Cells("RESRTESTADO").Value IsNot System.DBNull.Value Then
                If row.Cells("RESRTESTADO").Value = "A" Then
                    row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Black
                    row.Cells("RESRNOMBRECOMPLETO").Style.ForeColor = Color.White
                    row.Cells("RESRPAX").Style.BackColor = Color.Black
                    row.Cells("RESRPAX").Style.ForeColor = Color.White
                    row.Cells("tipocomida").Style.BackColor = Color.Black
                    row.Cells("tipocomida").Style.ForeColor = Color.White
                End If
                If row.Cells("RESRTESTADO").Value = "N" Then
                    row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Red
                    row.Cells("RESRPAX").Style.BackColor = Color.Red
                    row.Cells("tipocomida").Style.BackColor = Color.Red
                End If
            End If
            If row.Cells("habitacion").Value <> "Rest" Then
                row.Cells("ENV").Style.BackColor = Color.White
            ElseIf row.Cells("ENV").Value = "PED" Then
                row.Cells("ENV").Style.BackColor = Color.Red
            Else
                row.Cells("ENV").Style.BackColor = Color.Green
            End If
        Next
    End Sub

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Removes this window's button, found by its text, from the main form's button bar before
        ' the form goes away.
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Gestion Reservas Restaurante" Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The day's lunch covers (restaurant bookings plus the hotel's lunch extras) and whether the
    ''' restaurant is closed for the day (CIERRESRESTAURANTE), for the date of the list.
    ''' </summary>
    Private Sub PictureBoxactcomd_Click(sender As Object, e As EventArgs) Handles PictureBoxactcomd.Click
        ' The picker value's text is cut to ten characters and compared as text with the stored
        ' dates, so both must use the same date format.
        Dim fecha As String = Mid(DateTimePickergrrt.Value, 1, 10)
        Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        ConexionHotel.Open()
        If ConexionHotel.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Adds the covers of the date's restaurant bookings whose state is null and whose meal
        ' type contains "comida" to the quantities of hotel extras in product category 10 whose
        ' name contains "comida", for reservations in state 0. ISNULL makes a day without such
        ' extras add 0; for example, 12 booked covers and 5 lunch extras give 15. Because of the
        ' outer GROUP BY, the extras are counted only when at least one matching restaurant
        ' booking exists.
        Dim cmdconcomi As New SqlClient.SqlCommand("SELECT SUM(RESRPAX) + ( isnull((SELECT sum(ARCANTIDAD) as ARCANTIDAD
            FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
            inner join EMPLEADOS on AREMPLEADO = EMID
            inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
            inner join RESERVAS on RESID = ARRESERVA
            inner join CLIENTESRESERVA on USID = RESIDCLIENTE
            where ARFECHA = @fecha and IDCategoria = 10 and resestado = 0
            and (Productos.Nombre like '%comida%' )
            group by  ARFECHA),0)) as total
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            inner join EMPLEADOS on RESREMPLEADO = EMID
            left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
            where RESRFECHARES = @fecha and RESRTESTADO IS NULL 
            and (TCONOMBRE like '%comida%')
            group by  RESRFECHARES", ConexionHotel)
        cmdconcomi.Parameters.Add("@fecha", SqlDbType.VarChar, 10).Value = fecha
        Dim dadaptadorconcomi As New SqlClient.SqlDataAdapter(cmdconcomi)
        Dim dstnumcomid As New DataTable
        ' Allows up to 100 seconds for the query.
        cmdconcomi.CommandTimeout = 100
        Try
            dadaptadorconcomi.Fill(dstnumcomid)
        Catch ex As Exception
            MsgBox("No se ha podido contar las reservas de comidas del dia" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Any row for the date in CIERRESRESTAURANTE means the restaurant is closed that day.
        Dim cmdcerrar As New SqlClient.SqlCommand("select * from CIERRESRESTAURANTE where CRFECHA = @fecha", ConexionHotel)
        cmdcerrar.Parameters.Add("@fecha", SqlDbType.VarChar, 10).Value = fecha
        Dim dadaptadorcerrar As New SqlClient.SqlDataAdapter(cmdcerrar)
        Dim dstcerrar As New DataTable
        cmdcerrar.CommandTimeout = 100
        Try
            dadaptadorcerrar.Fill(dstcerrar)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si esta cerrado el restaurante" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Closed only after both queries have been read, since they share this connection.
        ConexionHotel.Close()

        If dstcerrar.Rows.Count > 0 Then
            Labelestado.Text = "Cerrado"
        Else
            Labelestado.Text = "Abierto"
        End If
        ' No row when the day has no restaurant lunch bookings.
        If dstnumcomid.Rows.Count > 0 Then
            Labeltotcomidas.Text = Convert.ToString(dstnumcomid.Rows(0).Item("total"))
        Else
            Labeltotcomidas.Text = "0"
        End If
        ' Shows which date the two labels above refer to.
        Labelfechart.Text = fecha
    End Sub

End Class
