' Shows comment and task records from the BLOCK table in a grid, filtered by a date range and a
' pending-only checkbox. It lets the user add a comment, answer or close the selected record,
' export the visible grid to Excel and close the form. Each database handler opens its own
' SqlConnection, runs its commands through SqlDataAdapter.Fill and closes the connection on both
' the success and the error path. The add and answer handlers write first and then run the same
' SELECT again, so the grid shows the change. The answer handler reads BKID, BKVISTO and
' BKRESPUESTA from the selected grid row, so the grid must have been loaded first.
Imports System.Data.SqlClient
Imports System.Management
Imports System.IO

''' <summary>
''' The grid's column order and names come from the SELECT built in the load, add and answer
''' handlers, and the export and answer code depend on that layout.
''' </summary>
Public Class Blog
    Dim variablePrefix As String = ">> "
    Dim primeraVez As Boolean = True

    Dim bloqueado As Boolean = False

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' 1. Obtener las fechas del DateTimePicker
        Dim fechaIniDTP As String = Mid(DateTimePickerccINI.Value, 1, 10)
        Dim fechaFinDTP As String = Mid(DateTimePickerccFIN.Value, 1, 10)
        ' Construir la condición de fecha manualmente
        Dim condicion As String = " (CAST(BKFECHA AS DATE) >= @fechaini and CAST(BKFECHA AS DATE) <= @fechafin)"
        If CheckBoxsinfecha.Checked Then
            condicion = ""
        End If
        Dim condicion2 As String = " BKVISTO = 'N'"
        If CheckBoxpendientes.Checked = False Then
            condicion2 = ""
        End If
        ' The four pieces combine as follows. With neither box checked the result is "where <date
        ' range>". With only pending checked it is "where <date range> and BKVISTO = 'N'". With
        ' only no-date checked it is "where BKVISTO = 'N'". With both checked it is "where
        ' BKVISTO = 'N'" with the date piece empty. With no-date checked and pending unchecked,
        ' every piece is empty and all rows are returned.
        Dim condiciontotal As String = "where "
        If CheckBoxpendientes.Checked = False And CheckBoxsinfecha.Checked = True Then
            condiciontotal = ""
        End If
        Dim condiciontotal2 As String = ""
        If CheckBoxpendientes.Checked = True And CheckBoxsinfecha.Checked = False Then
            condiciontotal2 = " and "
        End If

        Dim miconexion As SqlConnection
        ' SqlConnection.Open throws when it cannot connect, so a connection failure leaves this
        ' handler as an exception. The State check otherwise only decides whether to show the wait
        ' cursor.
        miconexion = New SqlConnection(CadenaConexionPrivaviaH)
        miconexion.Open()
        If miconexion.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        Dim sSQL As String = ""

        ' Grid columns are addressed by position (0 to 10) below and by name (BKID, BKVISTO,
        ' BKRESPUESTA) in the answer handler. Reordering, removing or aliasing these select items
        ' shifts or breaks both. Column 7 is the responder's name, defaulting to an empty string
        ' when no responder is joined.
        sSQL = "SELECT BKFECHA,S1.EMNOMBRE,BKTEXTO,BKVISTO,BKFECHAVISTO,BKRESPUESTA,BKID,ISNULL(SS.EMNOMBRE,''),ISNULL(BKTELEFONO,'') as telefono,BKPROCEDENCIA,'' as procedencia FROM SHERCOGESTIONHOTEL.dbo.BLOCK
        inner join EMPLEADOS S1 on (BKUSUARIO = EMID )
		LEFT join EMPLEADOS SS on ( BKUSUARIORESP = SS.EMID)
        " & condiciontotal & " " & condicion & " " & condiciontotal2 & " " & condicion2 & "
        order by BKFECHA"
        Dim SsqlCmd As SqlCommand
        SsqlCmd = New SqlCommand(sSQL, miconexion)
        ' Both date parameters are added even when the date condition was removed; SQL Server
        ' accepts parameters that the text does not reference.
        SsqlCmd.Parameters.AddWithValue("@fechaini", fechaIniDTP)
        SsqlCmd.Parameters.AddWithValue("@fechafin", fechaFinDTP)

        Dim sda As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSet As New DataTable
        ' The timeout is in seconds.
        SsqlCmd.CommandTimeout = 100
        Try
            ' On failure the connection is closed and the cursor restored before leaving, so the
            ' grid keeps its previous contents.
            sda.Fill(dbDataSet)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los comentarios" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        DataGridVblog.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridVblog.RowsDefaultCellStyle.BackColor = Color.LightGray

        DataGridVblog.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Binding a new DataTable regenerates the columns, which is why the headers, widths and
        ' visibility are set again after every load.
        DataGridVblog.DataSource = dbDataSet
        DataGridVblog.Columns(0).HeaderText = "Fecha"
        DataGridVblog.Columns(0).Width = 100

        DataGridVblog.Columns(1).HeaderText = "Usuario"
        DataGridVblog.Columns(1).Width = 120

        DataGridVblog.Columns(2).HeaderText = "Comentario"
        DataGridVblog.Columns(2).Width = 300

        DataGridVblog.Columns(3).HeaderText = "OK"
        DataGridVblog.Columns(3).Width = 35

        DataGridVblog.Columns(4).HeaderText = "Fecha resp"
        DataGridVblog.Columns(4).Width = 100

        DataGridVblog.Columns(5).HeaderText = "Respuesta"
        DataGridVblog.Columns(5).Width = 400

        DataGridVblog.Columns(6).HeaderText = "ID"
        DataGridVblog.Columns(6).Width = 35

        DataGridVblog.Columns(7).HeaderText = "Usuario resp"
        DataGridVblog.Columns(7).Width = 120

        DataGridVblog.Columns(8).HeaderText = "Teléfono"
        DataGridVblog.Columns(8).Width = 100

        ' Hiding BKPROCEDENCIA and the empty procedencia column also keeps them out of the Excel
        ' export, which copies only visible columns.
        DataGridVblog.Columns(9).Visible = False
        DataGridVblog.Columns(10).Visible = False

        DataGridVblog.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVblog.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Both text boxes are cleared because the selection they described no longer exists after
        ' the rebind.
        TextBoxacoment.Text = ""
        TextBoxResp.Text = ""

        Me.Cursor = Cursors.Default
        miconexion.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        ' Controls whose Text is "Tareas pendientes" are disposed from the main form's button
        ' panel before this form is disposed and closed.
        For Each etiqueta As Control In Principal.FlowLayoutBotones.Controls
            If etiqueta.Text = "Tareas pendientes" Then
                etiqueta.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()

    End Sub


    ''' <summary>
    ''' Writes headers on sheet row 7 and grid rows from row 8 down, using only visible columns,
    ''' then adds a title and a logo and shows the Excel window to the user.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Me.Cursor = Cursors.WaitCursor
        Dim appXL As New Microsoft.Office.Interop.Excel.Application
        Dim wbXl As Microsoft.Office.Interop.Excel.Workbook
        Dim shXL As Microsoft.Office.Interop.Excel.Worksheet

        'Get a new workbook.
        wbXl = appXL.Workbooks.Add

        ' Worksheets.Add inserts a new sheet into the new workbook and returns it, so all output
        ' goes to that sheet.
        shXL = wbXl.Worksheets.Add


        Dim ColumnCount As Integer = DataGridVblog.ColumnCount
        Dim RowCount As Integer = DataGridVblog.RowCount
        Dim iR As Integer = 1
        Dim iC As Integer = 1

        ' iC advances only for visible columns, so hidden columns leave no gaps. With 11 grid
        ' columns and columns 9 and 10 hidden, the headers land in columns A to I.
        For col = 1 To DataGridVblog.ColumnCount
            If DataGridVblog.Columns(col - 1).Visible = True Then
                shXL.Cells(7, iC) = DataGridVblog.Columns(col - 1).HeaderText.ToString
                shXL.Cells(7, iC).Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightSeaGreen)
                shXL.Cells(7, iC).Font.Bold = True
                iC = iC + 1
            End If

        Next

        Dim iCo As Integer = 1
        ' Grid row iR goes to sheet row iR + 8, so grid row 0 lands directly under the header row
        ' 7. iCo restarts at 1 for each row so that values line up with the compacted headers.
        For iR = 0 To RowCount - 1
            For iC = 0 To ColumnCount - 1
                If DataGridVblog.Columns(iC).Visible = True Then
                    shXL.Cells(iR + 8, iCo) = DataGridVblog.Rows(iR).Cells(iC).Value
                    iCo = iCo + 1
                End If
            Next
            iCo = 1
        Next

        shXL.Rows(7).Font.Bold = 1
        shXL.Rows(7).HorizontalAlignment = 3
        ' AutoFit runs before the title is written to D4, so the 24-point title does not widen
        ' column D. WrapText False lets the title spill into the cells beside it.
        shXL.Columns.AutoFit()

        Dim range As Object
        range = shXL.Cells(1, 1)

        'Calculamos la distancia (centramos en X)
        Dim dWidth As Double = range.Offset(0, 1).Left - range.Left
        ' Centers a 140-point-wide box inside A1 and clamps it to at least 1. For a cell at Left 0
        ' and width 48, the result is 0 + 24 - 70 = -46, which is clamped to 1.
        Dim l As Single = range.Left + (dWidth / 2) - (140 / 2)
        If l < 1 Then l = 1

        'Calculamos la distancia (centramos en Y)
        Dim dHeight As Double = range.Offset(1, 0).Top - range.Top
        ' The same centering is applied vertically for a 60-point-high box. For a cell at Top 0
        ' and height 15, the result is 0 + 7.5 - 30 = -22.5, which is clamped to 1.
        Dim t As Single = range.Top + (dHeight / 2) - (60 / 2)
        If t < 1 Then t = 1

        'Añadimos Titulo
        With shXL.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        shXL.Cells(4, 4).value = "Comentarios"


        ' The embedded logo resource is written to the application's startup folder on every
        ' export, so that folder must be writable. AddPicture then places it at 5,5 with a size of
        ' 100 by 80 points, linked and saved with the document.
        Dim logoPath As String = IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(logoPath)

        'Añadimos el logo

        shXL.Shapes.AddPicture(logoPath, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)


        'Release object references.

        appXL.Application.Visible = True
        ' Excel stays open because it was made visible; clearing these variables only drops this
        ' method's references to the COM objects.
        shXL = Nothing
        wbXl = Nothing
        appXL = Nothing

        'habilitamoc el cursor
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Inserts the typed comment stamped with the current time and IDEmpleado, then reloads the
    ''' grid with the current filters. The comment text is not checked, so an empty box inserts an
    ''' empty comment.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        ' 1. Obtener las fechas del DateTimePicker
        Dim fechaIniDTP As String = Mid(DateTimePickerccINI.Value, 1, 10)
        Dim fechaFinDTP As String = Mid(DateTimePickerccFIN.Value, 1, 10)
        Dim miconexion As SqlConnection
        miconexion = New SqlConnection(CadenaConexionPrivaviaH)
        miconexion.Open()
        If miconexion.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        'insertamoc el nuevo comentario
        Dim sSQL As String = ""
        ' BKVISTO, BKRESPUESTA and the responder fields are not supplied, so the row's state
        ' depends on the table's defaults.
        sSQL = "insert into SHERCOGESTIONHOTEL.dbo.BLOCK ( BKFECHA ,BKTEXTO, BKUSUARIO) values ( @fecha, @texto, @usuario)"

        Dim SsqlCmd As SqlCommand
        SsqlCmd = New SqlCommand(sSQL, miconexion)
        ' The timestamp is sent as a culture-formatted string, and SQL Server converts it to the
        ' column type.
        SsqlCmd.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
        SsqlCmd.Parameters.AddWithValue("@texto", TextBoxacoment.Text.Trim)
        SsqlCmd.Parameters.AddWithValue("@usuario", IDEmpleado)

        Dim sda As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSet As New DataTable
        SsqlCmd.CommandTimeout = 100
        Try
            ' Fill is used to execute the insert; it returns no rows, and the empty table is
            ' discarded.
            sda.Fill(dbDataSet)
        Catch ex As Exception
            MsgBox("No se ha podido insertar el comentario" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        'obtenemos los datos
        Dim condicion As String = " (CAST(BKFECHA AS DATE) >= @fechaini and CAST(BKFECHA AS DATE) <= @fechafin)"
        If CheckBoxsinfecha.Checked Then
            condicion = ""
        End If
        Dim condicion2 As String = " BKVISTO = 'N'"
        If CheckBoxpendientes.Checked = False Then
            condicion2 = ""
        End If
        Dim condiciontotal As String = "where "
        If CheckBoxpendientes.Checked = False And CheckBoxsinfecha.Checked = True Then
            condiciontotal = ""
        End If
        Dim condiciontotal2 As String = ""
        If CheckBoxpendientes.Checked = True And CheckBoxsinfecha.Checked = False Then
            condiciontotal2 = " and "
        End If

        sSQL = "SELECT BKFECHA,S1.EMNOMBRE,BKTEXTO,BKVISTO,BKFECHAVISTO,BKRESPUESTA,BKID,ISNULL(SS.EMNOMBRE,''),ISNULL(BKTELEFONO,'') as telefono,BKPROCEDENCIA,'' as procedencia FROM SHERCOGESTIONHOTEL.dbo.BLOCK
        inner join EMPLEADOS S1 on (BKUSUARIO = EMID )
		LEFT join EMPLEADOS SS on ( BKUSUARIORESP = SS.EMID)
        " & condiciontotal & " " & condicion & " " & condiciontotal2 & " " & condicion2 & "
        order by BKFECHA"

        ' The same open connection is reused for the reload, and the dates read at the start of
        ' the handler are bound to it.
        SsqlCmd = New SqlCommand(sSQL, miconexion)
        SsqlCmd.Parameters.AddWithValue("@fechaini", fechaIniDTP)
        SsqlCmd.Parameters.AddWithValue("@fechafin", fechaFinDTP)

        Dim sda2 As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSet2 As New DataTable
        SsqlCmd.CommandTimeout = 100
        Try
            sda2.Fill(dbDataSet2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los comentarios" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        DataGridVblog.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridVblog.RowsDefaultCellStyle.BackColor = Color.LightGray

        DataGridVblog.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridVblog.DataSource = dbDataSet2
        DataGridVblog.Columns(0).HeaderText = "Fecha"
        DataGridVblog.Columns(0).Width = 100

        DataGridVblog.Columns(1).HeaderText = "Usuario"
        DataGridVblog.Columns(1).Width = 120

        DataGridVblog.Columns(2).HeaderText = "Comentario"
        DataGridVblog.Columns(2).Width = 300

        DataGridVblog.Columns(3).HeaderText = "OK"
        DataGridVblog.Columns(3).Width = 35

        DataGridVblog.Columns(4).HeaderText = "Fecha resp"
        DataGridVblog.Columns(4).Width = 100

        DataGridVblog.Columns(5).HeaderText = "Respuesta"
        DataGridVblog.Columns(5).Width = 400

        DataGridVblog.Columns(6).HeaderText = "ID"
        DataGridVblog.Columns(6).Width = 35

        DataGridVblog.Columns(7).HeaderText = "Usuario resp"
        DataGridVblog.Columns(7).Width = 120

        DataGridVblog.Columns(8).HeaderText = "Teléfono"
        DataGridVblog.Columns(8).Width = 100

        DataGridVblog.Columns(9).Visible = False
        DataGridVblog.Columns(10).Visible = False

        DataGridVblog.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVblog.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TextBoxacoment.Text = ""
        TextBoxResp.Text = ""

        Me.Cursor = Cursors.Default
        miconexion.Close()
        ' The message appears only after both the insert and the reload have succeeded; either
        ' failure exits earlier with its own message.
        MsgBox("Comentario añadido con éxito")
    End Sub

    ''' <summary>
    ''' Records an answer on exactly one selected record. It can optionally close the record, then
    ''' writes a trace row and reloads the grid.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ' 1. Obtener las fechas del DateTimePicker
        Dim fechaIniDTP As String = Mid(DateTimePickerccINI.Value, 1, 10)
        Dim fechaFinDTP As String = Mid(DateTimePickerccFIN.Value, 1, 10)


        Dim idseleccinado As String = ""
        Dim numseleccionadas As Integer = 0
        ' Any selected row that is already closed (BKVISTO = 'S') cancels the whole operation
        ' before the count is checked. idseleccinado ends up holding the last row enumerated,
        ' which is the only row when the count is 1.
        For Each fila As DataGridViewRow In DataGridVblog.SelectedRows
            idseleccinado = Trim(fila.Cells("BKID").Value)
            If Trim(fila.Cells("BKVISTO").Value) = "S" Then
                MsgBox("Esta tarea ya ha sido cerrada. operación cancelada.", vbCritical)
                Exit Sub
            End If
            numseleccionadas = numseleccionadas + 1
        Next


        If numseleccionadas <> 1 Then
            MsgBox("no has seleccionado ninguno o demasiados. Selecciona solo una", vbCritical)
            Exit Sub
        End If

        ' The new answer comes from TextBoxResp2, while TextBoxResp only displays the existing
        ' answer of the clicked row.
        If TextBoxResp2.Text.Trim = "" Then
            MsgBox("no has escrito una respuesta", vbCritical)
            Exit Sub
        End If
        Dim bk_vista As String = "N"
        ' No is the default button. Answering No still saves the answer, the response date and the
        ' responder, and leaves BKVISTO at 'N' so the record stays pending.
        If MsgBox("¿Quieres dar por cerrada la tarea?", vbYesNo + vbDefaultButton2, "¿Cerrar tarea?") = vbYes Then
            bk_vista = "S"
        End If

        Dim miconexion As SqlConnection
        miconexion = New SqlConnection(CadenaConexionPrivaviaH)
        miconexion.Open()
        If miconexion.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        Dim respuesta As String
        Dim respuestaanterior As String

        ' Each answer line has the form "<date time>-<user name>: <text>".
        respuesta = Date.Now & "-" & "" & UsuarioActivoNombre & ": " & TextBoxResp2.Text.Trim
        ' The history written back is the selected row's answer as shown in the grid, not re-read
        ' from the table.
        respuestaanterior = Trim(Convert.ToString(DataGridVblog.SelectedRows(0).Cells("BKRESPUESTA").Value))
        ' New answers are appended after earlier ones, separated by a line feed, so the oldest
        ' line stays first.
        If respuestaanterior <> "" Then
            respuestaanterior = respuestaanterior & vbLf & respuesta
        Else
            respuestaanterior = respuesta
        End If
        'insertamoc el nuevo comentario
        Dim sSQL As String = ""
        ' BKFECHAVISTO and BKUSUARIORESP are overwritten on every answer, so they always reflect
        ' the most recent responder, not the one who closed the record.
        sSQL = "update SHERCOGESTIONHOTEL.dbo.BLOCK set BKVISTO = @visto, BKFECHAVISTO = @fechavisto,BKRESPUESTA = @respuesta ,BKUSUARIORESP = @usuario
        WHERE bkid = @id"

        Dim SsqlCmd As SqlCommand
        SsqlCmd = New SqlCommand(sSQL, miconexion)
        SsqlCmd.Parameters.AddWithValue("@visto", bk_vista)
        SsqlCmd.Parameters.AddWithValue("@fechavisto", CStr(DateTime.Now))
        SsqlCmd.Parameters.AddWithValue("@respuesta", respuestaanterior)
        SsqlCmd.Parameters.AddWithValue("@usuario", IDEmpleado)
        SsqlCmd.Parameters.AddWithValue("@id", idseleccinado)

        Dim sda As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSet As New DataTable
        SsqlCmd.CommandTimeout = 100
        Try
            sda.Fill(dbDataSet)
        Catch ex As Exception
            MsgBox("No se ha podido insertar el comentario" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The trace stores the record id in TZRESERVA and the trimmed answer text after a fixed
        ' prefix. The update has already been committed by this point; if the trace insert fails,
        ' the handler reports and exits without undoing the update and without reloading the grid.
        SsqlCmd = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,48,
                        'Creada respuesta tarea: ' + @observacion)", miconexion)
        SsqlCmd.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
        ' The trace uses UsuarioActivo, while the record update uses IDEmpleado for the same user.
        SsqlCmd.Parameters.AddWithValue("@empleado", CStr(UsuarioActivo))
        SsqlCmd.Parameters.AddWithValue("@reserva", idseleccinado)
        SsqlCmd.Parameters.AddWithValue("@observacion", TextBoxResp2.Text.Trim)
        Dim sdatraza As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSettraza As New DataTable
        SsqlCmd.CommandTimeout = 100
        Try
            sdatraza.Fill(dbDataSettraza)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        'obtenemos los datos
        Dim condicion As String = " (CAST(BKFECHA AS DATE) >= @fechaini and CAST(BKFECHA AS DATE) <= @fechafin)"
        If CheckBoxsinfecha.Checked Then
            condicion = ""
        End If
        Dim condicion2 As String = " BKVISTO = 'N'"
        If CheckBoxpendientes.Checked = False Then
            condicion2 = ""
        End If
        Dim condiciontotal As String = "where "
        If CheckBoxpendientes.Checked = False And CheckBoxsinfecha.Checked = True Then
            condiciontotal = ""
        End If
        Dim condiciontotal2 As String = ""
        If CheckBoxpendientes.Checked = True And CheckBoxsinfecha.Checked = False Then
            condiciontotal2 = " and "
        End If

        sSQL = "SELECT BKFECHA,S1.EMNOMBRE,BKTEXTO,BKVISTO,BKFECHAVISTO,BKRESPUESTA,BKID,ISNULL(SS.EMNOMBRE,''),ISNULL(BKTELEFONO,'') as telefono,BKPROCEDENCIA,'' as procedencia FROM SHERCOGESTIONHOTEL.dbo.BLOCK
        inner join EMPLEADOS S1 on (BKUSUARIO = EMID )
		LEFT join EMPLEADOS SS on ( BKUSUARIORESP = SS.EMID)
        " & condiciontotal & " " & condicion & " " & condiciontotal2 & " " & condicion2 & "
        order by BKFECHA"

        SsqlCmd = New SqlCommand(sSQL, miconexion)
        SsqlCmd.Parameters.AddWithValue("@fechaini", fechaIniDTP)
        SsqlCmd.Parameters.AddWithValue("@fechafin", fechaFinDTP)

        Dim sda2 As New SqlDataAdapter(SsqlCmd)
        Dim dbDataSet2 As New DataTable
        SsqlCmd.CommandTimeout = 100
        Try
            sda2.Fill(dbDataSet2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los comentarios" & vbLf & ex.Message, vbCritical)
            miconexion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        DataGridVblog.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridVblog.RowsDefaultCellStyle.BackColor = Color.LightGray

        DataGridVblog.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' The new binding regenerates the columns, so the formatting below has to be applied
        ' again.
        DataGridVblog.DataSource = dbDataSet2
        DataGridVblog.Columns(0).HeaderText = "Fecha"
        DataGridVblog.Columns(0).Width = 100

        DataGridVblog.Columns(1).HeaderText = "Usuario"
        DataGridVblog.Columns(1).Width = 120

        DataGridVblog.Columns(2).HeaderText = "Comentario"
        DataGridVblog.Columns(2).Width = 300

        DataGridVblog.Columns(3).HeaderText = "OK"
        DataGridVblog.Columns(3).Width = 35

        DataGridVblog.Columns(4).HeaderText = "Fecha resp"
        DataGridVblog.Columns(4).Width = 100

        DataGridVblog.Columns(5).HeaderText = "Respuesta"
        DataGridVblog.Columns(5).Width = 400

        DataGridVblog.Columns(6).HeaderText = "ID"
        DataGridVblog.Columns(6).Width = 35

        DataGridVblog.Columns(7).HeaderText = "Usuario resp"
        DataGridVblog.Columns(7).Width = 120

        DataGridVblog.Columns(8).HeaderText = "Teléfono"
        DataGridVblog.Columns(8).Width = 100

        DataGridVblog.Columns(9).Visible = False
        DataGridVblog.Columns(10).Visible = False

        DataGridVblog.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVblog.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        TextBoxacoment.Text = ""
        TextBoxResp.Text = ""

        Me.Cursor = Cursors.Default
        miconexion.Close()
        ' The success message is shown only after the update, the trace and the reload have all
        ' succeeded.
        MsgBox("Comentario añadido con éxito")
    End Sub


    ''' <summary>
    ''' Copies the stored answer of the selected rows into TextBoxResp. With several rows selected,
    ''' the box ends up showing the last row enumerated.
    ''' </summary>
    Private Sub DataGridVblog_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridVblog.RowHeaderMouseClick
        For Each fila As DataGridViewRow In DataGridVblog.SelectedRows
            TextBoxResp.Text = Trim(fila.Cells("BKRESPUESTA").Value)
        Next
    End Sub


End Class
