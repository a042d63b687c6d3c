' Reads closing records from the CIERRE table, joined to EMPLEADOS, for a date range chosen in two
' pickers, shows them in a grid, and can export that grid to a new Excel workbook. The export
' reads whatever the grid holds at that moment, so the query handler must run first or the sheet
' gets only headers or nothing. A third handler removes this form's button from the panel in
' Principal and closes the form.
Imports System.Data.SqlClient

Public Class ControlCierres
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Keeps only the date part of the picker value, which
        ' drops the time part. SQL Server then receives it as a date value.
        Dim dateN = DateTimePickerccINI.Value.Date
        ' The range includes both ends because the query casts CRRFECHAACCION to a date and
        ' compares with >= and <=; with both pickers on the same day, every row whose action
        ' happened at any time that day is returned.
        Dim dateNaa = DateTimePickerccFIN.Value.Date
        Dim cn2 As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        ' A failed Open is swallowed here; the state check below is what stops the method and
        ' tells the user.
        Try
            cn2.Open()
        Catch ex As Exception
        End Try
        If cn2.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim sSQL2 As String = ""
        sSQL2 = "SELECT CRRFECHACIERRE,EMNOMBRE,CRRFECHAACCION
        ,CRREFECTIVOPROG,CRREFECTIVOREAL,CRRTARJETAPROG
            ,CRRTARJETAREAL,CRRTRANSFERENCIA,CRRBUZUMPROG,CRRBIZUMREAL ,CRRFONDOCAJAHOY,CRRFONDPCAJAAYER
         FROM SHERCOGESTIONHOTEL.dbo.CIERRE
        inner join EMPLEADOS on CRREMPLEADO = EMID
        where (CAST(CRRFECHAACCION AS DATE) >= @ini and CAST(CRRFECHAACCION AS DATE) <= @fin)
        order by CRRFECHACIERRE"
        Dim comando2 As SqlCommand = New SqlCommand(sSQL2, cn2)
        ' Values go in as parameters rather than being joined into the SQL text, and AddWithValue
        ' takes the Date type from the picker values.
        comando2.Parameters.AddWithValue("@ini", dateN)
        comando2.Parameters.AddWithValue("@fin", dateNaa)
        Dim da As New SqlDataAdapter(comando2)
        Dim dt As New DataTable()
        ' The 100 second timeout must be set before Fill, because Fill is what runs the command.
        comando2.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            ' On a query error the connection is closed and the cursor reset before leaving, so
            ' the form is left usable.
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            cn2.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViconcierre.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridViconcierre.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViconcierre.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViconcierre.DataSource = dt
        ' Column indexes follow the order of the SELECT list, 0 to 11, so adding or reordering a
        ' column in the query shifts every heading, width and alignment below.
        DataGridViconcierre.Columns(0).HeaderText = "Fecha cierre"
        DataGridViconcierre.Columns(0).Width = 90
        DataGridViconcierre.Columns(1).HeaderText = "Usuario"
        DataGridViconcierre.Columns(1).Width = 120
        DataGridViconcierre.Columns(2).HeaderText = "Fecha Acción"
        DataGridViconcierre.Columns(2).Width = 100
        DataGridViconcierre.Columns(3).HeaderText = "Efec prog"
        DataGridViconcierre.Columns(3).Width = 80
        DataGridViconcierre.Columns(4).HeaderText = "Efec real"
        DataGridViconcierre.Columns(4).Width = 80
        DataGridViconcierre.Columns(5).HeaderText = "Tarj prog"
        DataGridViconcierre.Columns(5).Width = 80
        DataGridViconcierre.Columns(6).HeaderText = "Tarj real"
        DataGridViconcierre.Columns(6).Width = 80
        DataGridViconcierre.Columns(7).HeaderText = "Transf"
        DataGridViconcierre.Columns(7).Width = 80
        DataGridViconcierre.Columns(8).HeaderText = "Bizum prog"
        DataGridViconcierre.Columns(8).Width = 80
        DataGridViconcierre.Columns(9).HeaderText = "Bizum real"
        DataGridViconcierre.Columns(9).Width = 80
        DataGridViconcierre.Columns(10).HeaderText = "Fondo hoy"
        DataGridViconcierre.Columns(10).Width = 90
        DataGridViconcierre.Columns(11).HeaderText = "Fondo Ayer"
        DataGridViconcierre.Columns(11).Width = 90
        ' Columns 3 to 11 are the amount columns and are right-aligned; the two dates and the user
        ' name keep the default alignment.
        DataGridViconcierre.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViconcierre.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The connection was opened before Fill, and the adapter leaves an already open connection
        ' open, so it is closed here explicitly.
        cn2.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Finds the button whose text matches this form's caption in Principal's button panel and
        ' disposes it, so the panel no longer offers the closed form.
        For Each Controles As Control In Principal.FlowLayoutBotones.Controls
            If Controles.Text = "Control Cierres" Then
                Controles.Dispose()
            End If
        Next
        Dispose()
        Close()
    End Sub

    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Cursor = Cursors.WaitCursor
        Dim excel As Microsoft.Office.Interop.Excel.Application
        excel = New Microsoft.Office.Interop.Excel.Application
        Dim libro As Microsoft.Office.Interop.Excel.Workbook
        libro = excel.Workbooks.Add
        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet
        hoja = libro.Worksheets.Add
        Dim colu As Integer = DataGridViconcierre.ColumnCount 'columnas del datagrid
        Dim file As Integer = DataGridViconcierre.RowCount 'filas del datagrid
        Dim celda As Integer = 1
        Dim filaExcel As Integer = 1
        ' Headers go in Excel row 7, one cell per visible grid column, packed to the left: if grid
        ' column 1 were hidden, grid column 2 would land in Excel column 2.
        For k As Integer = 1 To colu
            If DataGridViconcierre.Columns(k - 1).Visible = True Then
                hoja.Cells(7, celda) = DataGridViconcierre.Columns(k - 1).HeaderText.ToString
                hoja.Cells(7, celda).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                hoja.Cells(7, celda).Font.Bold = True
                celda = celda + 1
            End If
        Next

        ' Grid row j goes to Excel row j + 8, right under the headers; filaExcel counts Excel
        ' columns despite its name and restarts at 1 for each row.
        For j As Integer = 0 To file - 1
            For k As Integer = 0 To colu - 1 'columnas del datagrid, filas del excel
                If DataGridViconcierre.Columns(k).Visible = True Then
                    hoja.Cells(j + 8, filaExcel).Value = DataGridViconcierre.Rows(j).Cells(k).Value
                    filaExcel = filaExcel + 1
                End If
            Next
            filaExcel = 1
        Next
        hoja.Rows(7).Font.Bold = 1
        hoja.Rows(7).HorizontalAlignment = 3
        Dim Seleccion As Object
        Dim x As Double
        Dim y As Double
        Dim Left As Single
        Dim Top As Single
        ' AutoFit runs before the title and logo are added, so the widths fit only the headers and
        ' data.
        hoja.Columns.AutoFit()
        'Todo el proceso sería de la siguiente manera
        'Asigna a la variable seleccion la celda donde se tomará la captura de pantalla.
        Seleccion = hoja.Cells(1, 1)
        'obtiene el ancho total del rango de celdas seleccionadas para tomar la captura de pantalla.
        x = Seleccion.Offset(0, 1).Left - Seleccion.Left
        Left = Seleccion.Left + (x / 2) - 120
        'si el valor de left es menor a 1 déjelo en 1
        If Left < 1 Then Left = 1
        'captura la posición de la primera fila de las celdas seleccionada
        y = Seleccion.Offset(1, 0).Top - Seleccion.Top
        Top = Seleccion.Top + (y / 2) - 77.5
        'si el valor de top es menor a 1 déjelo en 1
        If Top < 1 Then Top = 1

        ' The title goes in D5 at size 24 with wrapping off, so it spills across the empty cells
        ' to its right instead of widening column D.
        With hoja.Cells(5, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        hoja.Cells(5, 4).value = "Control cierres"

        Dim ruta As String = IO.Path.Combine(Application.StartupPath, "logo.PNG")
        ' AddPicture needs a file path, so the embedded logo resource is first written as logo.PNG
        ' in the startup folder, replacing any file already there.
        My.Resources.Logo.Save(ruta)

        ' The picture sits at 5,5 points and is 100 by 80 points, covering the top rows above the
        ' header row.
        hoja.Shapes.AddPicture(ruta, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' The workbook is shown unsaved and left open for the user; the local references are then
        ' released, but Excel stays running as a visible window.
        excel.Application.Visible = True
        hoja = Nothing
        libro = Nothing
        excel = Nothing
        Cursor = Cursors.Default
    End Sub
End Class
