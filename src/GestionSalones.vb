' Lists room bookings in a grid, filtered by date, name, booking number, room and cancelled state.
' From the same screen the user can cancel one booking, open a new-booking dialog, or export the
' grid to an Excel sheet. RellenaDatosSalon rebuilds both the grid and the room combo each time;
' it runs on load, on refresh and again after a cancellation. The cancel and export handlers read
' grid cells by the column names the query returns, so the SELECT list, the column positions
' styled in RellenaDatosSalon and those handlers must change together.
Imports System.Data.SqlClient

Public Class GestionSalones
    Private Sub GestionSalones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RellenaDatosSalon()
    End Sub

    ''' <summary>
    ''' Builds the WHERE clause from the filter controls, opens its own connection and fills the
    ''' grid, then reloads the room combo on that same connection before closing it. The date clause
    ''' always comes first after WHERE, and each optional piece starts with " and", so any mix of
    ''' filters still gives valid SQL.
    ''' </summary>
    Private Sub RellenaDatosSalon()
        Me.Cursor = Cursors.WaitCursor

        ' Any text other than the six listed operators, including an empty combo, falls back to
        ' "=", so a blank operator lists only the picked day.
        Dim Operador As String = ComboBoxrtcontSal.Text.Trim()
        If Not {"=", ">=", ">", "<=", "<", "<>"}.Contains(Operador) Then
            Operador = "="
        End If

        Dim BuscaNom As String = ""
        ' Only the date part of the picker's value is used, without the time, so the comparison is
        ' made against a date with no time of day. The chosen operator is joined straight into the
        ' SQL text and the date is passed as a parameter.
        Dim BuscaFecha As String = " DSALFECHA " & Operador & " @Fecha"
        Dim BuscaSalon As String = ""
        Dim BuscaReserva As String = ""
        Dim BuscaCancel As String = ""

        ' With cancelled rows shown, three more columns are appended to the SELECT list: cancel
        ' date, cause and the cancelling employee's name, found by subquery. They become grid
        ' columns 16 to 18, styled further down.
        If CheckBoxSalcancel.Checked = True Then
            BuscaCancel = ",DSALFECHACANCEL,DSALCAUSA,(select EMNOMBRE from EMPLEADOS where emid = DSALUSUARIOCANCEL) as EmpleadoCancel"
        End If


        If TextBoxNomBus.Text.Trim() <> "" Then
            BuscaNom = " and rtrim(DSALRESPONSABLE) like @Nombre"
        End If
        ' The booking number needs at least two characters after trimming; a single character is
        ' ignored, the same as an empty box.
        If Len(TextBoxgrresbusS.Text.Trim()) > 1 Then
            BuscaReserva = " and SALIDRESERVA = @Reserva"
        End If
        ' This reads as (Checked = False) = True, so the room filter applies only while the
        ' no-room box is unchecked, and then only for a room name of two or more characters.
        If CheckBoxSinSalon.Checked = False = True Then
            If Len(ComboBoxSalonGS.Text.Trim()) > 1 Then
                BuscaSalon = " and SALNOMBRE = @Salon"
            End If
        End If

        ' Rows are split by DSALESTADO: 0 by default, 1 when the cancelled box is ticked. The
        ' cancel handler below sets 1, so a cancelled booking moves from one view to the other.
        Dim BuscaEstado As String = " and DSALESTADO = 0"
        If CheckBoxSalcancel.Checked = True Then
            BuscaEstado = " and DSALESTADO = 1"
        End If

        Dim conn As SqlConnection
        conn = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        Dim comand As SqlCommand
        Dim adapt As SqlDataAdapter
        Dim tblusuarios As DataTable

        ' A failed Open is swallowed here; the State check right after turns it into a message.
        Try
            conn.Open()
        Catch ex As Exception
        End Try

        If conn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' Column order here fixes the indexes used below. Columns 0 to 10 are shown, 11 is the
        ' blank Pagado column filled per row later, 12 to 15 are hidden, and 16 to 18 exist only
        ' with the cancel columns.
        Dim sql As String = "SELECT SALNOMBRE,DSALRESPONSABLE,DSALTELEFRESP,SALIDRESERVA,DSALFECHA,DSALHORAENT,DSALHORASAL,DSALPRECIO,DSALOBSERVACION,DSALFECHAACCION
        ,EMNOMBRE,'' as Pagado,DSALPAGADO,DSALID,DSALIDSALON,DSALIDEXTRA" & BuscaCancel & " FROM SHERCOGESTIONHOTEL.dbo.DETALLESALONES
        inner join SALONES on DSALIDSALON = SALID
        inner join EMPLEADOS on DSALTRABAJADOR = EMID
        WHERE " & BuscaFecha & " " & BuscaNom & " " & BuscaSalon & " " & BuscaEstado & " " & BuscaReserva & " 
        ORDER BY DSALFECHA,DSALHORAENT,DSALHORASAL,SALNOMBRE"

        comand = New SqlCommand(sql, conn)
        ' The name filter is a contains search: trimmed text "ab" becomes "%ab%" and matches any
        ' right-trimmed responsible name holding "ab" anywhere.
        If BuscaNom <> "" Then comand.Parameters.AddWithValue("@Nombre", "%" & TextBoxNomBus.Text.Trim() & "%")
        If BuscaReserva <> "" Then comand.Parameters.AddWithValue("@Reserva", TextBoxgrresbusS.Text.Trim())
        If BuscaSalon <> "" Then comand.Parameters.AddWithValue("@Salon", ComboBoxSalonGS.Text.Trim())
        ' With operator "<", only bookings dated strictly before the picked day are returned; with
        ' ">=", that day and every later one.
        comand.Parameters.AddWithValue("@Fecha", DateTimesalfecha.Value.Date)
        adapt = New SqlDataAdapter(comand)
        tblusuarios = New DataTable
        ' The timeout is set before Fill runs, so the 100-second limit applies to this query.
        comand.CommandTimeout = 100
        Try
            adapt.Fill(tblusuarios)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las reservas de salones" & vbLf & ex.Message, vbCritical)
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        DataGridViewgrreservasSal.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewgrreservasSal.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrreservasSal.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViewgrreservasSal.DataSource = tblusuarios

        DataGridViewgrreservasSal.Columns(0).HeaderText = "Salón"
        DataGridViewgrreservasSal.Columns(0).Width = 150
        DataGridViewgrreservasSal.Columns(1).HeaderText = "Nombre"
        DataGridViewgrreservasSal.Columns(1).Width = 200
        DataGridViewgrreservasSal.Columns(2).HeaderText = "Teléfono"
        DataGridViewgrreservasSal.Columns(2).Width = 75
        DataGridViewgrreservasSal.Columns(3).HeaderText = "Res"
        DataGridViewgrreservasSal.Columns(3).Width = 45
        DataGridViewgrreservasSal.Columns(4).HeaderText = "Fecha"
        DataGridViewgrreservasSal.Columns(4).Width = 70
        DataGridViewgrreservasSal.Columns(5).HeaderText = "Entrada"
        DataGridViewgrreservasSal.Columns(5).Width = 70
        DataGridViewgrreservasSal.Columns(6).HeaderText = "Salida"
        DataGridViewgrreservasSal.Columns(6).Width = 70
        DataGridViewgrreservasSal.Columns(7).HeaderText = "Precio"
        DataGridViewgrreservasSal.Columns(7).Width = 50
        DataGridViewgrreservasSal.Columns(8).HeaderText = "Observación"
        DataGridViewgrreservasSal.Columns(8).Width = 350
        DataGridViewgrreservasSal.Columns(9).HeaderText = "F. Acción"
        DataGridViewgrreservasSal.Columns(9).Width = 120
        DataGridViewgrreservasSal.Columns(10).HeaderText = "Empleado"
        DataGridViewgrreservasSal.Columns(10).Width = 150

        ' Pagado stays visible while the raw DSALPAGADO flag and the id columns are hidden; the
        ' export further down copies only visible columns, so it follows these settings.
        DataGridViewgrreservasSal.Columns(11).Visible = True
        DataGridViewgrreservasSal.Columns(12).Visible = False
        DataGridViewgrreservasSal.Columns(13).Visible = False
        DataGridViewgrreservasSal.Columns(14).Visible = False
        DataGridViewgrreservasSal.Columns(15).Visible = False

        ' Columns 16 to 18 exist only when the SELECT included the cancel fields, so this block
        ' must stay guarded by the same checkbox as BuscaCancel.
        If CheckBoxSalcancel.Checked = True Then
            DataGridViewgrreservasSal.Columns(16).HeaderText = "F. Cancel"
            DataGridViewgrreservasSal.Columns(16).Width = 120
            DataGridViewgrreservasSal.Columns(17).HeaderText = "Causa"
            DataGridViewgrreservasSal.Columns(17).Width = 250
            DataGridViewgrreservasSal.Columns(18).HeaderText = "Empleado Cancel"
            DataGridViewgrreservasSal.Columns(18).Width = 150
        End If

        DataGridViewgrreservasSal.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservasSal.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservasSal.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservasSal.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewgrreservasSal.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Pagado comes back as an empty string and is filled here from DSALPAGADO: "0" gives N,
        ' any other value gives S. This runs after binding, so it writes into the bound table's
        ' rows.
        For Each row As DataGridViewRow In DataGridViewgrreservasSal.Rows

            If row.Cells("DSALPAGADO").Value = "0" Then
                row.Cells("PAGADO").Value = "N"
            Else
                row.Cells("PAGADO").Value = "S"
            End If
        Next

        'Consultas para combos
        comand = New SqlCommand("SELECT * FROM SALONES WHERE SALUSO = 0 order by SALNOMBRE", conn)
        ' The room list is loaded on the connection still open from the grid query. If this fails,
        ' the grid keeps the rows it was already given.
        adapt = New SqlDataAdapter(comand)
        tblusuarios = New DataTable

        Try
            adapt.Fill(tblusuarios)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar los salones", vbCritical)
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The DataSource is cleared first, because Items cannot be changed while the combo is
        ' bound. Only rooms with SALUSO = 0 are listed. The room the user chose is picked again
        ' after the rebind, so the next search filters by it and not by the first room.
        Dim SalonElegido = ComboBoxSalonGS.SelectedValue
        ComboBoxSalonGS.DataSource = Nothing
        ComboBoxSalonGS.Items.Clear()
        With ComboBoxSalonGS
            .DataSource = tblusuarios
            .DisplayMember = "SALNOMBRE"
            .ValueMember = "SALID"
        End With
        If SalonElegido IsNot Nothing Then ComboBoxSalonGS.SelectedValue = SalonElegido

        ' Closed here, after both queries, because the combo reload shares the grid's connection.
        conn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closing the screen also disposes any control in Principal's FlowLayoutBotones whose text is
    ''' "Gestion Salones", so its button goes away with the form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each item As Control In Principal.FlowLayoutBotones.Controls
            If item.Text = "Gestion Salones" Then
                item.Dispose()
            End If
        Next
        Dispose()
        Close()
    End Sub

    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click
        RellenaDatosSalon()
    End Sub

    ''' <summary>
    ''' Opens the booking dialog modally with the shared Salon values in LasVariables reset to zero
    ''' or empty. It resets them again afterwards, so nothing set during the dialog carries into the
    ''' next use.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        LasVariables.SalonID = 0
        LasVariables.SalonNombre = ""
        LasVariables.SalonReserva = 0
        LasVariables.SalonTelefono = ""

        ReservarSalon.ShowDialog()

        LasVariables.SalonID = 0
        LasVariables.SalonNombre = ""
        LasVariables.SalonReserva = 0
        LasVariables.SalonTelefono = ""
    End Sub

    ''' <summary>
    ''' Cancels one booking. Each selected row is checked for an invoice in FACTURAS and for its
    ''' paid flag, and any hit stops the whole handler. The row count is checked only after the
    ''' loop, so selecting two rows still runs both checks before the "only one" message.
    ''' </summary>
    Private Sub PictureBoxgreli_Click(sender As Object, e As EventArgs) Handles PictureBoxgreli.Click
        Dim contador As Integer = 0
        Dim reserv As Integer = 0
        Dim idres As Integer = 0
        Dim pag As String = "0"
        Dim nombresal As String = ""
        Dim nombrere As String = ""
        Dim fecha As String = ""
        Dim idextra As Integer = 0
        ' These variables keep the values of the last row looped over; with exactly one row
        ' selected, they are that row's.
        For Each row As DataGridViewRow In DataGridViewgrreservasSal.SelectedRows
            reserv = Trim(row.Cells("SALIDRESERVA").Value)
            idres = Trim(row.Cells("DSALID").Value)
            nombresal = Trim(row.Cells("SALNOMBRE").Value)
            nombrere = Trim(row.Cells("DSALRESPONSABLE").Value)
            fecha = Trim(row.Cells("DSALFECHA").Value)
            idextra = Trim(row.Cells("DSALIDEXTRA").Value)

            Dim conn As SqlConnection
            conn = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

            Dim comand As SqlCommand
            Dim adapt As SqlDataAdapter
            Dim tblusuarios As DataTable

            conn.Open()

            If conn.State = ConnectionState.Open Then
                Me.Cursor = Cursors.WaitCursor
            Else
                MsgBox("No se ha podido conectar al servidor", vbCritical)
                Exit Sub
            End If

            ''comprobar que no esté ya facturado
            comand = New SqlCommand("SELECT * FROM [SHERCOGESTIONHOTEL].[dbo].[FACTURAS] where FACIDRESERVA = '" & reserv & "'", conn)
            ' A booking with any FACTURAS row for its SALIDRESERVA counts as invoiced and cannot
            ' be cancelled.
            adapt = New SqlDataAdapter(comand)
            tblusuarios = New DataTable
            comand.CommandTimeout = 100
            Try
                adapt.Fill(tblusuarios)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si tiene factura este nº de reserva" & vbLf & ex.Message, vbCritical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            conn.Close()

            If tblusuarios.Rows.Count > 0 Then
                MsgBox("Ya esta con factura y contabilizada. no se puede eliminar")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A row paid in DSALPAGADO is refused even when no invoice row was found.
            If row.Cells("DSALPAGADO").Value = "1" Then
                MsgBox("Ya esta pagada, está facturada y contabilizada. no se puede eliminar")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            ' Counts only rows that passed both checks, since a failing row leaves the handler
            ' first.
            contador += 1
        Next

        If contador <> 1 Then
            MsgBox("Seleccione una reserva (solo una)")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Mid(fecha, 1, 10) keeps only the first ten characters of the date text, so a
        ' ten-character day, month and year shows without the time that follows it.
        Dim Respuesta As MsgBoxResult = MsgBox("Seguro que quiere eliminar la reserva del salón: " & nombresal & " de " & nombrere & " del dia " & Mid(fecha, 1, 10) & " por completo?", MsgBoxStyle.YesNo, "¿Eliminar?")
        If Respuesta = vbNo Then
            MsgBox("Eliminación Cancelada")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' InputBox returns an empty string when cancelled, so cancelling the prompt fails the
        ' length check and aborts. A cause needs at least five characters, counted before
        ' trimming.
        Dim CausaCancel As String = InputBox("Escribe porqué se cancela la reserva")
        If Len(CausaCancel) < 5 Then
            MsgBox("Escribe porqué se cancela la reserva. No has puesto el porqué")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' A second connection carries the two writes, which run one after the other as separate
        ' commands.
        Dim conn2 As SqlConnection
        conn2 = New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        Dim comand2 As SqlCommand
        Dim adapt2 As SqlDataAdapter
        Dim tblusuarios2 As DataTable

        conn2.Open()

        If conn2.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ''eliminar extras que no hagan falta
        comand2 = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARID = '" & idextra & "'", conn2)
        ' Removes the EXTRASRESERVA row whose ARID equals the booking's DSALIDEXTRA. Fill only
        ' executes the statement; the DataTable stays empty.
        adapt2 = New SqlDataAdapter(comand2)
        tblusuarios2 = New DataTable
        comand2.CommandTimeout = 100
        Try
            adapt2.Fill(tblusuarios2)
        Catch ex As Exception
            MsgBox("No se ha podido eliminar los extras de la reserva" & vbLf & ex.Message, vbCritical)
            conn2.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ''eliminar reserva salon
        comand2 = New SqlCommand("update SHERCOGESTIONHOTEL.dbo.DETALLESALONES set DSALESTADO = 1,DSALFECHACANCEL = @FechaCancel,DSALUSUARIOCANCEL = '" & LasVariables.IDEmpleado & "',
        DSALCAUSA = @Causa  where DSALID = '" & idres & "'", conn2)
        ' The booking row is marked rather than deleted: DSALESTADO becomes 1, with the current
        ' time, the logged-in employee id and the cause. These are the fields the cancelled view
        ' lists.
        comand2.Parameters.AddWithValue("@Causa", CausaCancel.Trim())
        comand2.Parameters.AddWithValue("@FechaCancel", Date.Now)
        adapt2 = New SqlDataAdapter(comand2)
        tblusuarios2 = New DataTable
        comand2.CommandTimeout = 100
        Try
            adapt2.Fill(tblusuarios2)
        Catch ex As Exception
            MsgBox("No se ha podido eliminar la reserva de salón" & vbLf & ex.Message, vbCritical)
            conn2.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Refreshing reruns the current filters, so the cancelled booking leaves the active view
        ' (DSALESTADO = 0) before this connection is closed.
        RellenaDatosSalon()


        conn2.Close()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        'exportar a excel

        Me.Cursor = Cursors.WaitCursor 'poner el raton como de ocupado

        Dim xlapp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlapp.Workbooks.Add

        Dim xlworksheet As Microsoft.Office.Interop.Excel.Worksheet = xlWorkBook.Worksheets.Add()

        Dim NumeroDeCol As Integer = DataGridViewgrreservasSal.ColumnCount
        Dim NumeroDeFilas As Integer = DataGridViewgrreservasSal.RowCount

        Dim conto As Integer

        conto = 1 'contador para excel
        ' conto tracks the sheet column apart from i, so visible columns are packed left with no
        ' gaps. With grid columns 0 to 11 visible, they fill sheet columns 1 to 12.
        For i = 1 To NumeroDeCol
            If DataGridViewgrreservasSal.Columns(i - 1).Visible = True Then
                ' Rows 1 to 6 are left for the logo and title. Headers go in row 7 and data starts
                ' in row 8. Only visible columns are copied, so hidden columns 12 to 15 are not
                ' exported.
                xlworksheet.Cells.Item(7, conto) = DataGridViewgrreservasSal.Columns(i - 1).HeaderText.ToString
                xlworksheet.Cells.Item(7, conto).interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightSeaGreen)
                xlworksheet.Cells.Item(7, conto).Font.Bold = True
                conto = conto + 1
            End If
        Next


        Dim TotalFilasActuales As Integer = NumeroDeFilas - 1

        Dim conto2 As Integer = 1
        ' Grid row n goes to sheet row n + 8, so grid row 0 lands on row 8, just under the
        ' headers. conto2 restarts at 1 for each row.
        For filas = 0 To TotalFilasActuales
            For columnas = 0 To (NumeroDeCol - 1)
                If DataGridViewgrreservasSal.Columns(columnas).Visible = True Then
                    ' Each cell is written separately through interop, so export time grows with
                    ' rows times visible columns.
                    xlworksheet.Cells.Item(filas + 8, conto2) = DataGridViewgrreservasSal.Rows(filas).Cells(columnas).Value
                    conto2 = conto2 + 1
                End If
            Next
            conto2 = 1
        Next

        xlworksheet.Rows.Item(7, Type.Missing).Font.Bold = 1
        xlworksheet.Rows.Item(7, Type.Missing).HorizontalAlignment = 3
        ' AutoFit runs before the title is written to D4, so the large title does not widen column
        ' D.
        xlworksheet.Columns.AutoFit() 'ajustarlo

        'logo
        Dim A1 As Object = xlworksheet.Cells(1, 1)
        Dim Left As Double = A1.Offset(0, 1).Left - A1.Left
        Dim TargetDW As Single = A1.Left + (Left / 2) - 120

        If TargetDW < 1 Then
            TargetDW = 1
        End If

        Dim Top As Double = A1.Offset(1, 0).Top - A1.Top
        Dim TargetDH As Single = A1.Top + (Top / 2) - 77.5

        If TargetDH < 1 Then
            TargetDH = 1
        End If

        ' The title goes in D4, inside the rows left free above the headers, with wrapping off so
        ' it runs over the next cells.
        With xlworksheet.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With


        xlworksheet.Cells(4, 4).value = "Listado Salones"

        ' The embedded logo is saved as logo.PNG in the startup folder on every export, replacing
        ' any file there, because AddPicture takes a file path. The picture is placed at 5,5
        ' points, 100 by 80, linked and also saved with the sheet.
        Dim RutaLogo As String = System.IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(RutaLogo)
        xlworksheet.Shapes.AddPicture(RutaLogo, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' Excel is shown and left open for the user; the workbook is neither saved nor closed
        ' here, and the references are only set to Nothing.
        xlapp.Application.Visible = True 'abrir documento
        xlWorkBook = Nothing
        xlapp = Nothing
        xlworksheet = Nothing

        Me.Cursor = Cursors.Default 'poner el raton como estaba

    End Sub

    ''' <summary>
    ''' Clears only the name and booking number filters. The date, operator, room and checkboxes
    ''' keep their values, and no search runs until refresh.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBoxNomBus.Text = ""
        TextBoxgrresbusS.Text = ""
    End Sub
End Class
