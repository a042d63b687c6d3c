' Lists the priced room-dates in a date range and lets the user block or unblock selected ones for
' web sale by setting FPBLOQUEADAWEB. The search handler fills the grid with rows where
' FPBLOQUEADA is 0, optionally filtered by web-block state through two checkboxes that exclude
' each other. The block and unblock handlers read the ID column of the grid's selected rows, so a
' search must run first. Each handler opens its own connection from
' LasVariables.CadenaConexionPrivaviaH and closes it on the paths that reach the query.
Imports System.Data.SqlClient
Public Class BloquearPagWeb
    ''' <summary>
    ''' Holds the table that was bound to the grid, so its rows can be cleared before the next
    ''' search rebinds the grid.
    ''' </summary>
    Dim dtLimpia As New DataTable
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim textoSQLA As String = ""
        ' If only CheckBoxnrsolo is checked, the search keeps web-blocked rows (1); if only
        ' CheckBoxdelbloq is checked, it keeps unblocked rows (0). If neither is checked,
        ' textoSQLA stays empty and every row in the range is listed.
        If CheckBoxnrsolo.Checked = True And CheckBoxdelbloq.Checked = False Then

            textoSQLA = " AND FPBLOQUEADAWEB = 1"

        End If
        If CheckBoxnrsolo.Checked = False And CheckBoxdelbloq.Checked = True Then

            textoSQLA = " AND FPBLOQUEADAWEB = 0"

        End If
        Me.Cursor = Cursors.WaitCursor
        Dim dbConnectionA As SqlConnection = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        dbConnectionA.Open()
        If dbConnectionA.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The old table is emptied and the grid is unbound before the query, so a failed query
        ' leaves the grid empty instead of showing stale rows.
        dtLimpia = DataGridViewverbloqueoW.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewverbloqueoW.DataSource = Nothing
        ' Only textoSQLA is concatenated into the query, and it is always one of two fixed
        ' literals or empty; both dates are parameters and both bounds are inclusive.
        Dim comandoTextoSQLA As String = "SELECT CHNOMBRE as Tipo,TCNOMBRECAMA as Cama,FPFECHA as Fecha,FPNUMHABIT as NumHab,FPPRECIO as Precio,fpid as ID
        FROM SHERCOGESTIONHOTEL.dbo.FECHASCONPRECIO
        inner join TIPOCAMA on FPTIPOCAMA = tcid
        inner join TIPOHABITACION on FPTIPOHAB = CHID
        where (FPFECHA >= @desde and FPFECHA <= @hasta) and FPBLOQUEADA = 0 " & textoSQLA & "
        order by FPFECHA,CHNOMBRE,FPNUMHABIT"
        Dim cmdA As New SqlCommand(comandoTextoSQLA, dbConnectionA)
        ' .Date drops the picker's time part, so a range from the 1st to the 3rd covers all three
        ' days.
        cmdA.Parameters.Add("@desde", SqlDbType.Date).Value = DateTimePickerwdesde.Value.Date
        cmdA.Parameters.Add("@hasta", SqlDbType.Date).Value = DateTimePickerwhasta.Value.Date
        Dim adaptadorA As New SqlDataAdapter(cmdA)
        Dim dtTABLADATABLOQ As New DataTable
        Try
            adaptadorA.Fill(dtTABLADATABLOQ)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DE LA WEB", MsgBoxStyle.Critical)
            dbConnectionA.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewverbloqueoW.DataSource = dtTABLADATABLOQ
        Me.Cursor = Cursors.Default
        dbConnectionA.Close()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Removes the main form's button labelled "Bloquear Pag Web" before disposing this form.
        For Each MiControl As Control In Principal.FlowLayoutBotones.Controls
            If MiControl.Text = "Bloquear Pag Web" Then
                MiControl.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checking one box unchecks the other, but unchecking does nothing, so both can end up
    ''' unchecked.
    ''' </summary>
    Private Sub CheckBoxdelbloq_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxdelbloq.CheckedChanged
        If CheckBoxdelbloq.Checked = True Then
            CheckBoxnrsolo.Checked = False
        End If
    End Sub

    Private Sub CheckBoxnrsolo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrsolo.CheckedChanged
        If CheckBoxnrsolo.Checked = True Then
            CheckBoxdelbloq.Checked = False
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim registrostotales = 0
        Dim listaids As String = ""
        Dim valoresids As New List(Of Object)
        ' Builds one placeholder per selected row. For three selected rows, listaids becomes
        ' "@id0,@id1,@id2" and valoresids holds the three ID values in the same order, so @idN
        ' later receives the N-th value.
        For Each row As DataGridViewRow In DataGridViewverbloqueoW.SelectedRows
            If listaids = "" Then
                listaids = "@id" & registrostotales
            Else
                listaids = listaids & "," & "@id" & registrostotales
            End If
            valoresids.Add(row.Cells("ID").Value)
            registrostotales += 1
        Next
        ' With nothing selected, no connection is opened and nothing is updated.
        If registrostotales = 0 Then
            MsgBox("NO SE HA SELECCIONADO NADA", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim dbConnection As SqlConnection = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        dbConnection.Open()
        If dbConnection.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim comandoTextoSQL As String = "UPDATE FECHASCONPRECIO SET FPBLOQUEADAWEB = 1 where FPID IN (" & listaids & ")"
        Dim cmd As New SqlCommand(comandoTextoSQL, dbConnection)
        For i As Integer = 0 To valoresids.Count - 1
            ' A null ID cell is sent as DBNull. It matches no FPID inside IN, so that row stays
            ' unchanged.
            cmd.Parameters.AddWithValue("@id" & i, If(valoresids(i), DBNull.Value))
        Next
        Dim adaptador As New SqlDataAdapter(cmd)
        Dim dtTABLADATA As New DataTable
        Try
            ' Fill is used only to execute the UPDATE. dtTABLADATA receives no rows.
            adaptador.Fill(dtTABLADATA)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DE LA WEB", MsgBoxStyle.Critical)
            dbConnection.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        dbConnection.Close()
        Me.Cursor = Cursors.Default
        ' The grid is not refreshed, so a new search is needed to see the changed block state.
        MsgBox("Bloqueadas con éxito", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Same flow as the block handler, but it sets FPBLOQUEADAWEB to 0 for the selected IDs.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim registrostotales = 0
        Dim listaids As String = ""
        Dim valoresids As New List(Of Object)
        For Each row As DataGridViewRow In DataGridViewverbloqueoW.SelectedRows
            If listaids = "" Then
                listaids = "@id" & registrostotales
            Else
                listaids = listaids & "," & "@id" & registrostotales
            End If
            valoresids.Add(row.Cells("ID").Value)
            registrostotales += 1
        Next
        If registrostotales = 0 Then
            MsgBox("NO SE HA SELECCIONADO NADA", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim dbConnection As SqlConnection = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        dbConnection.Open()
        If dbConnection.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim comandoTextoSQL As String = "UPDATE FECHASCONPRECIO SET FPBLOQUEADAWEB = 0 where FPID IN (" & listaids & ")"
        Dim cmd As New SqlCommand(comandoTextoSQL, dbConnection)
        For i As Integer = 0 To valoresids.Count - 1
            cmd.Parameters.AddWithValue("@id" & i, If(valoresids(i), DBNull.Value))
        Next
        Dim adaptador As New SqlDataAdapter(cmd)
        Dim dtTABLADATA As New DataTable
        Try
            adaptador.Fill(dtTABLADATA)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DE LA WEB", MsgBoxStyle.Critical)
            dbConnection.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        dbConnection.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Desbloqueadas con éxito", MsgBoxStyle.OkOnly)
    End Sub
End Class
