' Handles a reservation form's events: exporting the rooms grid to Excel, keeping the bath and
' renovation filter checkboxes consistent, switching between two totals grids, removing selected
' rooms from a reservation, and prefilling the cot, extra-bed and reduced-use combos. Room removal
' and the export both work on DataGridViewrhhabitas, which holds one row per room and night.
' Removal runs several SQL statements in order for each selected row on one shared connection and
' then reloads the grid from the database. The grid's columns are set up by position, so the
' reload query's column order is relied on.
Imports Microsoft.Office.Interop
Imports System.IO

Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new workbook with the visible grid columns only: headers go on row 7 and data from
    ''' row 8, so hidden columns leave no gaps. For example, if columns 0 and 4 are hidden, grid
    ''' column 1 lands in sheet column 1 and grid column 5 in sheet column 4.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Cursor = Cursors.WaitCursor
        Dim exApp As New Excel.Application
        Dim exLibro As Excel.Workbook
        Dim exHoja As Excel.Worksheet

        exLibro = exApp.Workbooks.Add
        exHoja = exLibro.Worksheets.Add()

        'calculo de columnas visibles
        Dim filas As Integer = DataGridViewrhhabitas.ColumnCount
        Dim filas2 As Integer = DataGridViewrhhabitas.RowCount
        Dim columna As Integer = 1
        Dim fila As Integer
        ' Columns are scanned 1-based here and read with i - 1, while the data loop below is
        ' 0-based; both visit the same columns in the same order.
        For i = 1 To filas
            If DataGridViewrhhabitas.Columns(i - 1).Visible = True Then
                exHoja.Cells(7, columna) = DataGridViewrhhabitas.Columns(i - 1).HeaderText.ToString
                exHoja.Cells(7, columna).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                exHoja.Cells(7, columna).Font.Bold = True
                columna = columna + 1
            End If
        Next
        ' Here fila counts sheet columns, not rows; it is reset to 1 at the end of each grid row.
        fila = 1
        For filita = 0 To filas2 - 1
            For columnita = 0 To filas - 1
                If DataGridViewrhhabitas.Columns(columnita).Visible = True Then
                    ' Grid row filita goes to sheet row filita + 8, just under the header row 7.
                    exHoja.Cells(filita + 8, fila) = DataGridViewrhhabitas.Rows(filita).Cells(columnita).Value
                    fila = fila + 1
                End If
            Next
            fila = 1
        Next
        exHoja.Rows(7).Font.Bold = 1
        exHoja.Rows(7).HorizontalAlignment = 3

        ' AutoFit runs after all values are written, so widths take in both headers and data.
        exHoja.Columns.AutoFit()
        Dim celcabe As Object = exHoja.Cells(1, 1)
        Dim cabewidth As Double = celcabe.Offset(0, 1).Left - celcabe.Left
        Dim cabeleft As Single = celcabe.Left + cabewidth / 2 + 120
        If cabeleft < 1 Then
            cabeleft = 1
        End If
        Dim cabeheight As Double = celcabe.Offset(1, 0).Top - celcabe.Top
        Dim cabetop As Single = celcabe.Top + cabeheight / 2 + 77.5
        If cabetop < 1 Then
            cabetop = 1
        End If
        ' The title goes in D4, above the header row, with wrapping off so the large text can
        ' overflow into the next cells.
        With exHoja.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        exHoja.Cells(4, 4).value = "Listado albaranes"
        ' The logo resource is written to disk first because AddPicture takes a file path; it
        ' overwrites any earlier logo.PNG in the startup folder.
        Dim rutaLogo As String = Path.Combine(System.Windows.Forms.Application.StartupPath, "logo.PNG")

        My.Resources.Logo.Save(rutaLogo)
        ' The picture is linked and saved with the sheet, placed at 5,5 points and sized 100 by
        ' 80.
        exHoja.Shapes.AddPicture(rutaLogo, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100.0!, 80)
        ' The workbook is left open in a visible Excel window for the user to save; this method
        ' never saves or closes it.
        exApp.Application.Visible = True
        exHoja = Nothing
        exLibro = Nothing
        exApp = Nothing
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The four bath-fixture checkboxes, the no-bath one and the ignore-bath one act as a group:
    ''' checking any specific option clears ignore-bath, and checking ignore-bath clears them all.
    ''' Each handler acts only when its box becomes checked, so the unchecks it causes fire the
    ''' other handlers without setting anything back.
    ''' </summary>
    Private Sub CheckBoxresbañera_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresbañera.CheckedChanged
        If CheckBoxresbañera.Checked = True Then
            CheckBoxresignorabaño.Checked = False
        End If
    End Sub

    Private Sub CheckBoxresducha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresducha.CheckedChanged
        If CheckBoxresducha.Checked = True Then
            CheckBoxresignorabaño.Checked = False
        End If
    End Sub

    Private Sub CheckBoxreslavabo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxreslavabo.CheckedChanged
        If CheckBoxreslavabo.Checked = True Then
            CheckBoxresignorabaño.Checked = False
        End If
    End Sub

    Private Sub CheckBoxresWC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresWC.CheckedChanged
        If CheckBoxresWC.Checked = True Then
            CheckBoxresignorabaño.Checked = False
        End If
    End Sub

    Private Sub CheckBoxressolosinbaño_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxressolosinbaño.CheckedChanged
        If CheckBoxressolosinbaño.Checked = True Then
            CheckBoxresignorabaño.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Renovation filters follow the same pattern: checking with or without renovation clears
    ''' ignore-renovation.
    ''' </summary>
    Private Sub CheckBoxresreforma_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresreforma.CheckedChanged
        If CheckBoxresreforma.Checked = True Then
            CheckBoxresignoraref.Checked = False
        End If
    End Sub

    Private Sub CheckBoxressinrefor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxressinrefor.CheckedChanged
        If CheckBoxressinrefor.Checked = True Then
            CheckBoxresignoraref.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing both renovation options fires their handlers, but they act only on a check, so this
    ''' box stays checked.
    ''' </summary>
    Private Sub CheckBoxresignoraref_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresignoraref.CheckedChanged
        If CheckBoxresignoraref.Checked = True Then
            CheckBoxressinrefor.Checked = False
            CheckBoxresreforma.Checked = False
        End If
    End Sub

    Private Sub CheckBoxresignorabaño_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresignorabaño.CheckedChanged
        If CheckBoxresignorabaño.Checked = True Then
            CheckBoxressolosinbaño.Checked = False
            CheckBoxresWC.Checked = False
            CheckBoxreslavabo.Checked = False
            CheckBoxresducha.Checked = False
            CheckBoxresbañera.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' These two boxes exclude each other and also choose which totals grid shows, on every change,
    ''' checked or not. When the user checks verpendientes, its handler first unchecks this box,
    ''' which runs this handler and shows grid 2, and then the outer handler shows grid 1, so the
    ''' last handler to finish sets the visible grid.
    ''' </summary>
    Private Sub CheckBoxversaignados_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxversaignados.CheckedChanged
        If CheckBoxversaignados.Checked = True Then
            CheckBoxverpendientes.Checked = False
        End If
        DataGridViewtotales2.Visible = True
        DataGridViewtotales1.Visible = False
    End Sub

    Private Sub CheckBoxverpendientes_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpendientes.CheckedChanged
        If CheckBoxverpendientes.Checked = True Then
            CheckBoxversaignados.Checked = False
        End If
        DataGridViewtotales1.Visible = True
        DataGridViewtotales2.Visible = False
    End Sub


    ''' <summary>
    ''' Removes every selected room from the reservation after confirmation: for each selected row
    ''' it deletes the room's detail and occupancy rows and its extras, gives its guests back to the
    ''' reservation-level meal extra and writes a trace row. Then it reloads the grid and recounts
    ''' guests. No transaction wraps these statements, so rows handled before a failure stay changed
    ''' and the grid is not reloaded.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        If MsgBox("Vas a quitar estos tipos de habitaciones definitivamente de la reserva. (Si tienen huspedes se van a desasignar) ¿Esta seguro?", vbCritical + vbYesNo + vbDefaultButton2) = vbNo Then
            Return
        End If
        Dim reg As Integer = 0

        ' Only the count matters here; the selection is read again in the loop below.
        For Each r As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
            reg = reg + 1
        Next

        If reg = 0 Then
            MsgBox("No has seleccionado nunguna. Operación cancelada", vbCritical)
            ' The wait cursor has not been set yet at this point; it is only set once the
            ' connection opens.
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim ConexionPrivaviaH As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)

        Try
            ' Open errors are swallowed and the connection state is checked instead, so any open
            ' failure ends in the same message.
            ConexionPrivaviaH.Open()
        Catch ex As Exception
        End Try

        If ConexionPrivaviaH.State = ConnectionState.Open Then
            Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' The grid holds one row per room and night, and each statement filters only by
        ' reservation and room, so a single selected row removes that room for every night.
        For Each r As DataGridViewRow In DataGridViewrhhabitas.SelectedRows

            Dim HabitacionUpdate = r.Cells("DRESHABITACION").Value
            Dim idreserva As Object = r.Cells("DRESIDRESERVA").Value
            Dim pxdetalera As Object = r.Cells("DRESPAXREAL").Value

            ' Fill is used to run the DELETE; with no result set the DataTable stays empty and
            ' only the side effect counts.
            Dim SelectCommand As New SqlClient.SqlCommand("delete FROM DETALLERESERVAS where DRESIDRESERVA  =  @idreserva and DRESHABITACION = @habitacion", ConexionPrivaviaH)
            SelectCommand.Parameters.AddWithValue("@idreserva", idreserva)
            SelectCommand.Parameters.AddWithValue("@habitacion", HabitacionUpdate)
            Dim myAdapterd As New SqlClient.SqlDataAdapter(SelectCommand)
            Dim dataTabled As New DataTable
            SelectCommand.CommandTimeout = 100

            Try
                myAdapterd.Fill(dataTabled)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar de detalle de reservas", vbCritical)
                ConexionPrivaviaH.Close()
                Cursor = Cursors.Default
                Return
            End Try


            'quitar extras
            Call Funciones.EliminarExtrasporHabitacion(idreserva, HabitacionUpdate)

            Dim SelectCommandO As New SqlClient.SqlCommand("delete FROM DETALLEOCUPACION where DOIDRESERVA  =  @idreserva and DONUMHABIACION = @habitacion", ConexionPrivaviaH)
            SelectCommandO.Parameters.AddWithValue("@idreserva", idreserva)
            SelectCommandO.Parameters.AddWithValue("@habitacion", HabitacionUpdate)
            Dim myAdapterO As New SqlClient.SqlDataAdapter(SelectCommandO)
            Dim dataTableO As New DataTable
            SelectCommandO.CommandTimeout = 100

            Try
                myAdapterO.Fill(dataTableO)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar de detalle de ocupación", vbCritical)
                ConexionPrivaviaH.Close()
                Cursor = Cursors.Default
                Return
            End Try
            Dim codigoextra As String = ""
            ' The meal code rrtipocomida picks the extra product whose quantity receives the
            ' removed guests: for example 7 gives "363" and 8 or 1 give "339". The three value
            ' sets do not overlap, so at most one branch assigns; any other value leaves the code
            ' empty.
            If rrtipocomida = 6 Or rrtipocomida = 4 Or rrtipocomida = 13 Then
                codigoextra = "356"
            End If
            If rrtipocomida = 7 Then
                codigoextra = "363"
            End If
            If rrtipocomida = 8 Or rrtipocomida = 1 Then
                codigoextra = "339"
            End If
            ' Adds the room's real guest count to the reservation-wide line (ARHABITACION is null)
            ' of that product; for a room with DRESPAXREAL 2 and a quantity of 10 the result is
            ' 12.
            Dim SelectCommand2 As New SqlClient.SqlCommand("update EXTRASRESERVA set ARCANTIDAD = ARCANTIDAD + @pax
                            where ARRESERVA = @reserva and ARHABITACION is null and ARTIPOPRODICTO = @codigoextra", ConexionPrivaviaH)
            SelectCommand2.Parameters.AddWithValue("@pax", pxdetalera)
            SelectCommand2.Parameters.AddWithValue("@reserva", If(ca3idreserva, ""))
            SelectCommand2.Parameters.AddWithValue("@codigoextra", codigoextra)
            Dim myAdapter2 As New SqlClient.SqlDataAdapter(SelectCommand2)
            Dim dataTable2 As New DataTable
            SelectCommand2.CommandTimeout = 100

            Try
                myAdapter2.Fill(dataTable2)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la comida" + vbLf + ex.Message, vbCritical)
                ConexionPrivaviaH.Close()
                Cursor = Cursors.Default
                Return
            End Try
            Dim SelectCommande As New SqlClient.SqlCommand("delete from EXTRASRESERVA 
                            where ARRESERVA = @reserva and ARHABITACION = @habitacion", ConexionPrivaviaH)
            SelectCommande.Parameters.AddWithValue("@reserva", If(ca3idreserva, ""))
            SelectCommande.Parameters.AddWithValue("@habitacion", HabitacionUpdate)
            Dim myAdaptere As New SqlClient.SqlDataAdapter(SelectCommande)
            Dim dataTablee As New DataTable
            SelectCommande.CommandTimeout = 100

            Try
                myAdaptere.Fill(dataTablee)
            Catch ex As Exception
                MsgBox("No se ha podido borrar los extras" + vbLf + ex.Message, vbCritical)
                ConexionPrivaviaH.Close()
                Cursor = Cursors.Default
                Return
            End Try

            ' Each removed room writes one trace row with action 33, the current time, the active
            ' user and a text naming the room and reservation.
            Dim SelectCommandT As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@reserva,33,
                        @observacion,@habitacion)", ConexionPrivaviaH)
            SelectCommandT.Parameters.AddWithValue("@fecha", Date.Now)
            SelectCommandT.Parameters.AddWithValue("@empleado", If(UsuarioActivo, ""))
            SelectCommandT.Parameters.AddWithValue("@reserva", idreserva)
            SelectCommandT.Parameters.AddWithValue("@observacion", "Eliminada habitación " & HabitacionUpdate & " de la reserva " & idreserva & " desde quitar habitaciones")
            SelectCommandT.Parameters.AddWithValue("@habitacion", HabitacionUpdate)
            Dim myAdapterT As New SqlClient.SqlDataAdapter(SelectCommandT)
            Dim dataTableT As New DataTable
            SelectCommandT.CommandTimeout = 100

            Try
                myAdapterT.Fill(dataTableT)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" + vbLf + ex.Message, vbCritical)
                ConexionPrivaviaH.Close()
                Cursor = Cursors.Default
                Return
            End Try
        Next
        ' The previous DataTable's rows are cleared and the grid unbound before rebinding, so no
        ' stale rows stay in the old table.
        dtLimpia = DataGridViewrhhabitas.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewrhhabitas.DataSource = Nothing
        'repintar habitaciones
        Dim Select22 As Object = "SELECT DRESIDRESERVA,DRESHABITACION,DRESPRECIO,DRESFECHA,RESFECHAINI, RESFECHAFIN2, DRESPAXREAL,DRESID
        ,DRESSUPLETORIA,DRESCUNA,DRESINVITADO,DRESQUIENINVITA,DRES2VERCRUZ,HAESTADO,CHNOMBRE,TCNOMBRECAMA,
        ISNULL((select distinct DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION),0) as Ocupada,DRESOBSERVAPISOS
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID inner join reservas on DRESIDRESERVA = RESID WHERE DRESIDRESERVA = @reserva order by DRESHABITACION,DRESFECHA"
        Dim SelectCommand22 As New SqlClient.SqlCommand(Select22, ConexionPrivaviaH)
        SelectCommand22.Parameters.AddWithValue("@reserva", If(ca3idreserva, ""))
        Dim myAdapter22 As New SqlClient.SqlDataAdapter(SelectCommand22)
        Dim dataTable22 As New DataTable
        SelectCommand22.CommandTimeout = 100

        Try
            myAdapter22.Fill(dataTable22)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" + vbLf + ex.Message, vbCritical)
            ConexionPrivaviaH.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewrhhabitas.DataSource = dataTable22

        ' Columns are set up by index, so these lines depend on the SELECT's column order; adding
        ' or reordering columns in the query shifts every header and width.
        DataGridViewrhhabitas.Columns(0).Visible = False
        DataGridViewrhhabitas.Columns(1).HeaderText = "Habt"
        DataGridViewrhhabitas.Columns(1).Width = 40
        DataGridViewrhhabitas.Columns(2).HeaderText = "Precio"
        DataGridViewrhhabitas.Columns(2).Width = 50
        DataGridViewrhhabitas.Columns(3).HeaderText = "Fecha"
        DataGridViewrhhabitas.Columns(3).Width = 80
        DataGridViewrhhabitas.Columns(4).Visible = False
        DataGridViewrhhabitas.Columns(5).Visible = False
        DataGridViewrhhabitas.Columns(6).HeaderText = "PX"
        DataGridViewrhhabitas.Columns(6).Width = 25
        DataGridViewrhhabitas.Columns(7).Visible = False
        DataGridViewrhhabitas.Columns(8).HeaderText = "Sp"
        DataGridViewrhhabitas.Columns(8).Width = 25
        DataGridViewrhhabitas.Columns(9).HeaderText = "Cu"
        DataGridViewrhhabitas.Columns(9).Width = 25
        DataGridViewrhhabitas.Columns(10).Visible = False
        DataGridViewrhhabitas.Columns(11).Visible = False
        DataGridViewrhhabitas.Columns(12).HeaderText = "Cz"
        DataGridViewrhhabitas.Columns(12).Width = 35
        DataGridViewrhhabitas.Columns(13).Visible = False
        DataGridViewrhhabitas.Columns(14).HeaderText = "Tipo"
        DataGridViewrhhabitas.Columns(14).Width = 130
        DataGridViewrhhabitas.Columns(15).HeaderText = "Cama"
        DataGridViewrhhabitas.Columns(15).Width = 100
        DataGridViewrhhabitas.Columns(16).Visible = False
        DataGridViewrhhabitas.Columns(17).HeaderText = "Observación"
        DataGridViewrhhabitas.Columns(17).Width = 150

        ' With no rooms left the guest label keeps its previous value and color.
        If dataTable22.Rows.Count > 0 Then
            Dim paxreales As Integer = 0
            Dim habAnteriorPAX As String = ""
            For Each rrrr As DataGridViewRow In DataGridViewrhhabitas.Rows
                ' Prices are formatted to two decimals, so 45 shows as 45.00.
                rrrr.Cells("DRESPRECIO").Value = Format(rrrr.Cells("DRESPRECIO").Value, "#.#0")
                ' Sums the real guests of all loaded rooms, for example rooms with 2 and 3 give 5.
                ' Rows come one per night ordered by room, so each room adds only on its first row.
                If Convert.ToString(rrrr.Cells("DRESHABITACION").Value) <> habAnteriorPAX Then
                    paxreales = paxreales + rrrr.Cells("DRESPAXREAL").Value
                End If
                habAnteriorPAX = Convert.ToString(rrrr.Cells("DRESHABITACION").Value)
            Next
            LabelresPAXrest.Text = paxreales
            ' The label turns red when the room guest sum differs from the reservation's guest
            ' count; for example 10 booked and 8 in rooms shows red, and 10 and 10 shows gray.
            If Val(LabelresPAX.Text) <> Val(LabelresPAXrest.Text) Then
                LabelresPAXrest.BackColor = Color.Red
            Else
                LabelresPAXrest.BackColor = Color.LightGray
            End If
        End If
        ConexionPrivaviaH.Close()
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Checking the box fills the matching combo with 1 and unchecking empties it; the extra-bed
    ''' and reduced-use boxes below work the same way.
    ''' </summary>
    Private Sub CheckBoxConCuna_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxConCuna.CheckedChanged
        If CheckBoxConCuna.Checked = True Then
            ComboBoxcuna.Text = "1"
        Else
            ComboBoxcuna.Text = ""
        End If
    End Sub
    Private Sub CheckBoxconsup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxconsup.CheckedChanged
        If CheckBoxconsup.Checked = True Then
            ComboBoxsup.Text = "1"
        Else
            ComboBoxsup.Text = ""
        End If
    End Sub
    Private Sub CheckBoxConUsoRed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxConUsoRed.CheckedChanged
        If CheckBoxConUsoRed.Checked = True Then
            ComboBoxUsoReducido.Text = "1"
        Else
            ComboBoxUsoReducido.Text = ""
        End If
    End Sub

End Class
