' Lists access-log records joined to employee names for a chosen date range, and can send the
' visible grid columns to a new Excel workbook. The query handler fills DataGridViconcierre, and
' the export handler reads only from that grid, so an export contains whatever the last query
' loaded. The close handler removes this form's button from Principal's button panel and then
' disposes the form.
Imports Microsoft.Office.Core
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports

Public Class ControlAcceso

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        ' Keeps only the date part of the picked value, so the time part is dropped and only
        ' the day goes to the query.
        Dim FechaINI As Date = DateTimePickerccINI.Value.Date
        Dim FechaFin As Date = DateTimePickerccFIN.Value.Date

        Dim conn As SqlConnection
        conn = New SqlConnection(CadenaConexionPrivaviaH)
        ' A failed Open is silently ignored here, and the state check below decides whether to go
        ' on.
        Try
            conn.Open()
        Catch ex As Exception
        End Try

        If conn.State = ConnectionState.Open Then
            'No hacemos nada por que devemos de estar conectados
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim sSql As String = ""

        ' Both sides are cast to DATE, so the range includes both whole days: picking the 1st to
        ' the 3rd also returns a record stamped 23:59 on the 3rd. The inner join drops any access
        ' row whose CAUSUARIO has no matching EMID.
        sSql = "SELECT EMNOMBRE,[EMNIVELACCESO],[CAFECHA],[CAVERSION],CAIP
        FROM [SHERCOGESTIONHOTEL].[dbo].[CONTROLACCESO]
        inner join EMPLEADOS on CAUSUARIO = EMID
        where (CAST([CAFECHA] AS DATE) >= @FechaIni and CAST([CAFECHA] AS DATE) <= @FechaFin)
        order by CAFECHA"

        Dim sqlComm As New SqlCommand(sSql, conn)
        sqlComm.Parameters.AddWithValue("@FechaIni", FechaINI)
        sqlComm.Parameters.AddWithValue("@FechaFin", FechaFin)
        Dim adapter As New SqlDataAdapter(sqlComm)
        Dim tabla As New DataTable()
        ' The timeout is in seconds and only takes effect because it is set before Fill runs the
        ' command.
        sqlComm.CommandTimeout = 100
        Try
            adapter.Fill(tabla)
        Catch ex As Exception
            ' The connection is closed and the cursor reset before leaving, so the form stays
            ' usable for another try.
            MsgBox("No se ha podido obtener los datos de Acceso" & vbLf & ex.Message, MsgBoxStyle.Critical)
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        DataGridViconcierre.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViconcierre.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViconcierre.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViconcierre.DataSource = tabla

        ' These indexes follow the SELECT column order (name, level, date, version, IP), so
        ' reordering the query means changing these headers and widths too.
        DataGridViconcierre.Columns(0).HeaderText = "Nombre"
        DataGridViconcierre.Columns(0).Width = 150
        DataGridViconcierre.Columns(1).HeaderText = "Nivel"
        DataGridViconcierre.Columns(1).Width = 50
        DataGridViconcierre.Columns(2).HeaderText = "Fecha Acción"
        DataGridViconcierre.Columns(2).Width = 100
        DataGridViconcierre.Columns(3).HeaderText = "Versión"
        DataGridViconcierre.Columns(3).Width = 100
        DataGridViconcierre.Columns(4).HeaderText = "IP"
        DataGridViconcierre.Columns(4).Width = 90

        conn.Close()

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim b As Control
        ' Only buttons whose text is exactly "Control Acceso" are disposed.
        For Each b In Principal.FlowLayoutBotones.Controls
            If b.Text = "Control Acceso" Then b.Dispose()
        Next

        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Cursor = Cursors.WaitCursor

        'Exportando datos de control de acceso
        Dim appExcel As Microsoft.Office.Interop.Excel.Application 'aplicacion
        appExcel = New Microsoft.Office.Interop.Excel.Application 'creando una nueva apliacion
        Dim libroExcel As Microsoft.Office.Interop.Excel.Workbook 'Libro
        libroExcel = appExcel.Workbooks.Add

        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet 'Hoja

        hoja = libroExcel.Worksheets.Add

        Dim Col_Count As Integer = DataGridViconcierre.ColumnCount 'Contando columnas del Datagrid
        Dim Row_Count As Integer = DataGridViconcierre.RowCount 'Contando Filas del Datagrid

        Dim ColL As New List(Of String) 'Creando una lista de columnas

        Dim VectorColumnas(,) As Object 'Creando una matriz para columnas
        Dim VectorGrid(,) As Object 'Creando una matriz para los datos
        ' Hidden columns are skipped, and the header row goes on sheet row 7, which leaves rows 1
        ' to 6 for the logo and title.
        For i = 0 To Col_Count - 1 'Coleccionando las columnas visibles
            If DataGridViconcierre.Columns(i).Visible Then
                ColL.Add(DataGridViconcierre.Columns(i).HeaderText.ToString)
            End If
        Next
        ReDim VectorColumnas(0, ColL.Count - 1)
        For i = 0 To ColL.Count - 1
            VectorColumnas(0, i) = ColL.Item(i)
        Next
        hoja.Range(hoja.Cells(7, 1), hoja.Cells(7, ColL.Count)).Value2 = VectorColumnas
        hoja.Range(hoja.Cells(7, 1), hoja.Cells(7, ColL.Count)).Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightSeaGreen)
        hoja.Rows.Item(7).Font.Bold = True

        ReDim VectorGrid(Row_Count - 1, ColL.Count - 1)

        ' m counts only visible columns, so each value lines up with its header: if grid column 1
        ' were hidden, grid column 2 would go to array column 1.
        For x = 0 To Row_Count - 1 'Insertando datos en la matriz
            Dim m = 0
            For y = 0 To Col_Count - 1
                If DataGridViconcierre.Columns(y).Visible Then
                    VectorGrid(x, m) = DataGridViconcierre.Rows(x).Cells(y).Value
                    m = m + 1
                End If
            Next

        Next

        ' Data starts on row 8, so the last row is Row_Count + 7. For example, 10 grid rows fill
        ' rows 8 to 17, and Value2 writes the whole array in one call.
        hoja.Range(hoja.Cells(8, 1), hoja.Cells(Row_Count + 7, ColL.Count)).Value2 = VectorGrid 'Exportando los datos al Excel
        hoja.Columns.AutoFit()

        'LOGO
        Dim rutaArchivo As String = Path.Combine(Application.StartupPath, "logo.PNG")
        ' AddPicture needs a file path, so the logo resource is first saved to the startup folder,
        ' and each export overwrites that file.
        My.Resources.Logo.Save(rutaArchivo)
        ' The picture is placed 5 points from the top left corner at 100 by 50 points. It is
        ' linked to the file and also saved with the workbook.
        hoja.Shapes.AddPicture(rutaArchivo, MsoTriState.msoCTrue, MsoTriState.msoCTrue, 5, 5, 100, 50)
        hoja.Cells(3, 4).Font.Bold = True
        hoja.Cells(3, 4).Font.Size = 24
        hoja.Cells(3, 4).Value = "Control acceso"

        'Mostrando Excel
        appExcel.Application.Visible = True 'Hacemos que la aplicacion de excel sea visible
        ' Clearing these references leaves the workbook open and visible for the user to save or
        ' close.
        hoja = Nothing 'Liberando la hoja
        libroExcel = Nothing 'Liberando el libro
        appExcel = Nothing 'Liberando la aplicacion

        Cursor = Cursors.Default

    End Sub
End Class
