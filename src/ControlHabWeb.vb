' Loads each room's per-day web-block flag and price for a chosen date range, shows them in a grid
' with two columns per day, and writes back only the cells the user changed. Loading fills the raw
' table and three dictionaries keyed by room number and date, holding each stored row's id and its
' loaded block state and price. Saving compares the grid against those dictionaries, updates
' changed rows by id, then refreshes the dictionaries so a later save sends only newer edits.
' Loading must run before saving, and clicking a day header toggles that whole column in the grid
' only.
Imports System.Data.SqlClient

Public Class ControlHabWeb
    Dim dtOriginal As New DataTable()
    ''' <summary>
    ''' Keys are built with Tuple.Create, which compares by value, so a key rebuilt from a column
    ''' name when saving finds the entry made here when loading.
    ''' </summary>
    Dim dictFPID As New Dictionary(Of Tuple(Of String, Date), Integer)()
    Dim dictOriginalState As New Dictionary(Of Tuple(Of String, Date), Boolean)()
    Dim dictOriginalPrice As New Dictionary(Of Tuple(Of String, Date), Decimal)()

    Private Sub btnCargar_Click(sender As Object, e As EventArgs) Handles btnCargar.Click
        Dim desde As Date = DateTimePickerDesde.Value.Date
        Dim hasta As Date = DateTimePickerHasta.Value.Date
        If hasta < desde Then
            MessageBox.Show("El rango de fechas no es válido.", "Aviso",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Clearing the table and all three dictionaries makes a reload replace the previous range
        ' instead of mixing with it.
        dtOriginal.Clear()
        dictFPID.Clear()
        dictOriginalState.Clear()
        dictOriginalPrice.Clear()

        Using cn As New SqlConnection(CadenaConexionPrivaviaH)
            cn.Open()
            ' BETWEEN includes both end dates; rows are ordered by type, room and date, and rooms
            ' of type 'Barco' are left out.
            Dim sqlDatos As String =
            "
                SELECT 
                  FPNUMHABIT, 
                  FPFECHA, 
                  FPBLOQUEADAWEB, 
                  FPPRECIO,
                  FPID, 
                  CHNOMBRE
                FROM SHERCOGESTIONHOTEL.dbo.FECHASCONPRECIO
                INNER JOIN TIPOHABITACION ON FPTIPOHAB = CHID
                WHERE FPFECHA BETWEEN @desde AND @hasta and CHNOMBRE <> 'Barco'
                ORDER BY CHNOMBRE,FPNUMHABIT, FPFECHA;"
            Using cmd As New SqlCommand(sqlDatos, cn)
                cmd.Parameters.AddWithValue("@desde", desde)
                cmd.Parameters.AddWithValue("@hasta", hasta)
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dtOriginal)
            End Using
        End Using

        Dim dtCuad As New DataTable()
        dtCuad.Columns.Add("Tipo", GetType(String))
        dtCuad.Columns.Add("NumHab", GetType(String))
        Dim dpFecha As Date = desde
        While dpFecha <= hasta
            ' Column names use the yyyy-MM-dd form so DateTime.Parse can turn them back into
            ' dates. Each day gets a Boolean block column followed by a Decimal price column.
            dtCuad.Columns.Add(dpFecha.ToString("yyyy-MM-dd") & "_Bloque", GetType(Boolean))
            dtCuad.Columns.Add(dpFecha.ToString("yyyy-MM-dd") & "_Precio", GetType(Decimal))
            dpFecha = dpFecha.AddDays(1)
        End While

        ' Grouping on a key made of type and room number gives one grid row per room. Days with no
        ' stored row keep a DBNull cell.
        For Each grupo In dtOriginal.AsEnumerable().GroupBy(
            Function(r) New With {
                Key .Tipo = r.Field(Of String)("CHNOMBRE"),
                Key .NumHab = r.Field(Of String)("FPNUMHABIT")
            })
            Dim nr = dtCuad.NewRow()
            nr("Tipo") = grupo.Key.Tipo
            nr("NumHab") = grupo.Key.NumHab

            For Each r As DataRow In grupo
                Dim fecha = r.Field(Of Date)("FPFECHA").Date
                Dim key = Tuple.Create(grupo.Key.NumHab, fecha)
                ' Only a stored value of 1 counts as blocked; any other value shows as unblocked.
                Dim bloq As Integer = Convert.ToInt32(r("FPBLOQUEADAWEB"))
                Dim prec As Decimal = Convert.ToDecimal(r("FPPRECIO"))

                nr(fecha.ToString("yyyy-MM-dd") & "_Bloque") = (bloq = 1)
                nr(fecha.ToString("yyyy-MM-dd") & "_Precio") = prec

                ' The row id and the loaded values are kept per room and date so saving can detect
                ' changes and address the right row.
                dictFPID(key) = Convert.ToInt32(r("FPID"))
                dictOriginalState(key) = (bloq = 1)
                dictOriginalPrice(key) = prec
            Next

            dtCuad.Rows.Add(nr)
        Next

        With DataGridViewCuadrante
            .DataSource = dtCuad
            .AllowUserToAddRows = False
            .RowHeadersWidth = 60
            .Columns("Tipo").ReadOnly = True
            .Columns("NumHab").ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Font = New Font(.ColumnHeadersDefaultCellStyle.Font.FontFamily, 7)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The first two columns are type and room, so day pairs start at index 2. For example,
            ' 3 days give 8 columns and the loop visits 2, 4 and 6, each with its price column at
            ' i + 1.
            For i = 2 To .Columns.Count - 2 Step 2
                Dim colBloq As DataGridViewColumn = .Columns(i)
                Dim colPrec As DataGridViewColumn = .Columns(i + 1)

                colBloq.CellTemplate = New DataGridViewCheckBoxCell()
                colPrec.DefaultCellStyle.Format = "N2"
                colPrec.ValueType = GetType(Decimal)

                ' The header shows the date as day.month, and the tooltip keeps the full date.
                Dim key = colBloq.Name.Replace("_Bloque", "")
                Dim dt = DateTime.Parse(key)
                colBloq.HeaderText = dt.ToString("dd.MM")
                colPrec.HeaderText = "€"

                colBloq.Width = 35
                colPrec.Width = 40

                colBloq.ToolTipText = dt.ToString("yyyy-MM-dd")
                colPrec.ToolTipText = "Precio " & dt.ToString("yyyy-MM-dd")
            Next
        End With

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridViewCuadrante_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewCuadrante.CellFormatting
        ' Block columns are the even indexes from 2 on. Empty DBNull cells are not Boolean and
        ' keep the default colour.
        If e.ColumnIndex >= 2 AndAlso e.ColumnIndex Mod 2 = 0 Then
            If TypeOf e.Value Is Boolean Then
                If CBool(e.Value) Then
                    e.CellStyle.BackColor = Color.IndianRed
                Else
                    e.CellStyle.BackColor = Color.LightGreen
                End If
            End If
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Me.Cursor = Cursors.WaitCursor
        ' Ending the edit and committing it pushes a checkbox or price that is still being edited
        ' into the cell before values are read.
        DataGridViewCuadrante.EndEdit()
        DataGridViewCuadrante.CommitEdit(DataGridViewDataErrorContexts.Commit)

        ' Each entry holds the new flag as 0 or 1, the new price and the row id. The entry at the
        ' same index in claves holds its room and date key, so the dictionaries can be refreshed
        ' after writing.
        Dim updates As New List(Of Tuple(Of Integer, Decimal, Integer))()
        Dim claves As New List(Of Tuple(Of String, Date))()

        For Each row As DataGridViewRow In DataGridViewCuadrante.Rows
            Dim numHab As String = row.Cells("NumHab").Value.ToString()
            For i = 2 To DataGridViewCuadrante.Columns.Count - 2 Step 2
                Dim colBloqName As String = DataGridViewCuadrante.Columns(i).Name
                Dim colPrecName As String = DataGridViewCuadrante.Columns(i + 1).Name
                Dim dtKey = colBloqName.Replace("_Bloque", "")
                Dim fecha As Date = DateTime.Parse(dtKey).Date
                Dim key = Tuple.Create(numHab, fecha)

                If Not dictFPID.ContainsKey(key) Then Continue For
                Dim nuevoEstado As Boolean = CBool(row.Cells(i).Value)
                Dim nuevoPrecio As Decimal = Convert.ToDecimal(row.Cells(i + 1).Value)
                ' Days with no stored row for the room are skipped above, because the original
                ' state and price are looked up by room and date.
                Dim viejoEstado As Boolean = dictOriginalState(key)
                Dim viejoPrecio As Decimal = dictOriginalPrice(key)

                ' A cell counts as changed if either its block state or its price differs from the
                ' value last loaded or saved, and both values are then written.
                If (nuevoEstado <> viejoEstado) OrElse (nuevoPrecio <> viejoPrecio) Then
                    Dim idFP As Integer = dictFPID(key)
                    updates.Add(Tuple.Create(If(nuevoEstado, 1, 0), nuevoPrecio, idFP))
                    claves.Add(key)
                End If
            Next
        Next

        ' With nothing changed, no connection is opened and the cursor is restored before
        ' returning.
        If updates.Count = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("No hay cambios para guardar.", "Información",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Using cn As New SqlConnection(CadenaConexionPrivaviaH)
            cn.Open()
            For Each st In updates
                ' Each change is sent as its own UPDATE on the shared connection, addressed only
                ' by row id.
                Using cmd As New SqlCommand("UPDATE FECHASCONPRECIO SET FPBLOQUEADAWEB = @bloqueada, FPPRECIO = @precio WHERE FPID = @id", cn)
                    cmd.Parameters.AddWithValue("@bloqueada", st.Item1)
                    cmd.Parameters.AddWithValue("@precio", st.Item2)
                    cmd.Parameters.AddWithValue("@id", st.Item3)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using

        ' The saved values become the new originals, so saving again without edits reports no
        ' changes.
        For n = 0 To updates.Count - 1
            dictOriginalState(claves(n)) = (updates(n).Item1 = 1)
            dictOriginalPrice(claves(n)) = updates(n).Item2
        Next

        MessageBox.Show($"Se han guardado {updates.Count} cambios.", "OK",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridViewCuadrante_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewCuadrante.ColumnHeaderMouseClick
        Me.Cursor = Cursors.WaitCursor
        Dim colBloq As DataGridViewColumn = DataGridViewCuadrante.Columns(e.ColumnIndex)
        Dim name = colBloq.Name
        If Not name.EndsWith("_Bloque") Then
            Me.Cursor = Cursors.Default
            Return
        End If
        ' The column counts as all blocked only if no Boolean cell in it is unchecked.
        Dim allBlocked As Boolean = True
        For Each row As DataGridViewRow In DataGridViewCuadrante.Rows
            If TypeOf row.Cells(e.ColumnIndex).Value Is Boolean AndAlso Not CBool(row.Cells(e.ColumnIndex).Value) Then
                allBlocked = False
                Exit For
            End If
        Next
        ' If every room is already blocked the click unblocks them all, otherwise it blocks them
        ' all. For example, with three rooms and one unblocked, all three become blocked. Nothing
        ' is written until save runs.
        Dim nuevoEstado As Boolean = Not allBlocked
        For Each row As DataGridViewRow In DataGridViewCuadrante.Rows
            ' A room with no stored row for the day keeps its empty cell.
            If TypeOf row.Cells(e.ColumnIndex).Value Is Boolean Then row.Cells(e.ColumnIndex).Value = nuevoEstado
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' The button on the main form whose text matches this screen's title is removed before
        ' this form is disposed and closed.
        For Each c As Control In My.Forms.Principal.FlowLayoutBotones.Controls
            If c.Text = "Control Habitaciones Web" Then
                c.Dispose()
            End If
        Next
        MyBase.Dispose()
        Close()
    End Sub
End Class
