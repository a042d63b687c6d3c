' Handles four actions on the reservations grid of the GestionReservas form. It exports the
' visible grid columns to a new Excel workbook with a title and a logo. It opens the ReservarSalon
' dialog for exactly one selected reservation. It copies a reservation's client data from the
' database into shared VO variables so a later new-reservation form can prefill them.
' PintaReservas colours each row and fills its payment text. Data passes to other forms only
' through shared variables set here (Salon*, VO*, VieneDeOtro, VieneDeOtroh), so those must be set
' before the other form opens.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.DataRow
Imports System.Data.DataColumn
Imports System.Security
Imports System.Drawing.Printing
Imports System.IO
Imports System.Math

Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only visible columns are exported. columnavisible packs them to the left with no gaps, so
    ''' with five grid columns and the second hidden, the headers land in A7 to D7.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click 'Exportar
        Cursor = Cursors.WaitCursor

        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.Worksheets.Add

        Dim numcolumnas As Integer
        Dim numfilas As Integer
        Dim columnavisible As Integer = 1

        numcolumnas = DataGridViewgrreservas.ColumnCount
        numfilas = DataGridViewgrreservas.RowCount

        'Pongo Títulos
        For i = 1 To numcolumnas    'Coge Todos
            If DataGridViewgrreservas.Columns(i - 1).Visible = True Then
                ' Excel cells are 1-based and grid columns 0-based, hence i - 1.
                oSheet.Cells(7, columnavisible) = DataGridViewgrreservas.Columns(i - 1).HeaderText.ToString 'Escribe cabeceras
                oSheet.Cells(7, columnavisible).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                oSheet.Cells(7, columnavisible).Font.Bold = True
                columnavisible += 1
            End If
        Next

        ' prlinea is the Excel column for the next visible cell. It is reset to 1 after each grid
        ' row, and grid row l goes to Excel row l + 8, so the first data row sits just under the
        ' headers in row 7.
        Dim prlinea As Integer = 1

        'Ahora los datos a partir fila 8 hay que pasarlo todo bien colocadito
        For l = 0 To numfilas - 1
            For s = 0 To numcolumnas - 1
                If DataGridViewgrreservas.Columns(s).Visible = True Then
                    oSheet.Cells(l + 8, prlinea) = DataGridViewgrreservas.Rows(l).Cells(s).Value
                    prlinea += 1
                End If
            Next
            prlinea = 1
        Next
        oSheet.Rows(7).Font.Bold = 1
        oSheet.Rows(7).HorizontalAlignment = 3


        ' AutoFit runs before the title is written, so the long title in D4 does not widen column
        ' D; WrapText False lets the title spill over the neighbouring empty cells instead.
        oSheet.Columns.AutoFit()

        'Calcula la posición a partir de la celda A1
        Dim rango As Object = oSheet.Cells(1, 1)
        Dim ancho As Double = (rango.Offset(0, 1).Left - rango.Left)
        Dim izquierda As Single = rango.Left + ancho / 2 - 120

        If izquierda < 1 Then
            izquierda = 1
        End If

        Dim alto As Double = (rango.Offset(1, 0).Top - rango.Top)
        Dim arriba As Single = rango.Top + alto / 2 - 77.5

        If arriba < 1 Then
            arriba = 1
        End If

        With oSheet.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With

        oSheet.Cells(4, 4).value = "Listado hospedados"


        ' AddPicture needs a file path, so the embedded logo is written to the startup folder
        ' first, overwriting it on each export. The picture goes at 5,5 points with size 100 by
        ' 80, linked to the file and also saved with the workbook.
        Dim imagePath As String = Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(imagePath)
        Dim picture = oSheet.Shapes.AddPicture(imagePath, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' The workbook is shown to the user unsaved; the references are only dropped, and Excel
        ' stays open.
        oExcel.Application.Visible = True
        oSheet = Nothing
        oBook = Nothing
        oExcel = Nothing

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the salon dialog for the selected reservation. The loop records the id and checkout
    ''' flag of the selected rows and counts them; anything other than exactly one aborts.
    ''' </summary>
    Private Sub PictureBoxNRBOTHABITA_Click(sender As Object, e As EventArgs) Handles PictureBoxNRBOTHABITA.Click
        Dim numero As Integer = 0
        Dim cont As Integer = 0
        Dim checkout As String = "N"

        For Each fila As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            rridreserva = Trim(fila.Cells("resid").Value)
            checkout = Trim(fila.Cells("RESCHECKOUT").Value)
            cont += +1
        Next

        If cont <> 1 Then
            MsgBox("Seleccione una reserva (solo una)")
            Exit Sub
        End If

        ' A checked-out reservation can still be edited only if the typed code matches
        ' My.Settings.CodigoModificacion; otherwise nothing happens.
        If checkout = "S" Then
            MsgBox("Reserva ya con check out, no se puede añadir nada")
            Dim resColor As String = InputBox("Escribe el codigo de modificación", "")
            If resColor = My.Settings.CodigoModificacion Then
                'Seguimos adlante
            Else
                Exit Sub
            End If
        End If

        'Primero solo permite seleccionar una reserva
        For Each fila1 As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            numero += 1
        Next

        If numero = 0 Or numero > 1 Then
            MsgBox("Selecciona una reserva (solo una)")
        Else
            ' The dialog reads the reservation id, name and phone from these shared variables.
            ' ShowDialog blocks until it closes, after which the variables are cleared so the next
            ' opening does not see stale values.
            For Each fila2 As DataGridViewRow In DataGridViewgrreservas.SelectedRows
                'Pasamos el Id a una variable global
                SalonReserva = Trim(fila2.Cells("RESID").Value)
                SalonNombre = Trim(fila2.Cells("nombre").Value)
                SalonTelefono = Trim(fila2.Cells("USTELEFONOMOVIL").Value)
            Next

            SalonID = 0
            ReservarSalon.ShowDialog()
            SalonID = 0
            SalonNombre = ""
            SalonReserva = 0
            SalonTelefono = ""
        End If
    End Sub

    ''' <summary>
    ''' The question only sets VieneDeOtroh to 1 on Yes; a No leaves any earlier value as it was.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click 'Boton acumular reserva (pasa los datos del huesped)
        Dim acumular As MsgBoxResult
        acumular = MsgBox("¿Quieres tambien pasar los huspedes a la nueva reserva?", MsgBoxStyle.YesNo, "¿Tambien los huspedes?")
        If acumular = MsgBoxResult.Yes Then
            VieneDeOtroh = 1
        End If
        ' Each selected row gets its own connection. If Open fails, the exception is swallowed,
        ' the state stays closed and the method exits with a message.
        For Each fila2 As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
            Try
                ConexionPrivaviaH.Open()
            Catch ex As Exception
            End Try
            If ConexionPrivaviaH.State = ConnectionState.Open Then
                'todo ok
            Else
                MsgBox("No se ha podido conectar al servidor", vbCritical)
                Exit Sub
            End If

            ' The left join reaches the client through RESIDCLIENTE, and only the first returned
            ' row is used.
            Dim consulta As String = "Select [USNOMBRE],[USAPELLIDO1],[USAPELLIDO2],[USEMPRESA],[USEMAIL],[USTELEFONOMOVIL],[USCADUCIDAD],[USCVC],[USTARJETA]
            from reservas left join CLIENTESRESERVA on usid = RESIDCLIENTE where resid = @resid"
            Dim cmd As New SqlCommand(consulta, ConexionPrivaviaH)
            cmd.Parameters.AddWithValue("@resid", Trim(fila2.Cells("RESID").Value))
            Dim sda As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            cmd.CommandTimeout = 100
            Try
                sda.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido poner la reserva en pagado" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default
                ConexionPrivaviaH.Close()
                Exit Sub
            End Try

            ' With several rows selected, each pass overwrites the VO variables, so the last row
            ' processed wins. If a row has no client, the loop stops there, keeping values from
            ' earlier rows. Convert.ToString turns DBNull into an empty string.
            If dt.Rows.Count > 0 Then
                VieneDeOtro = 1
                VONombre = Convert.ToString(dt.Rows(0)("USNOMBRE"))
                VOApe1 = Convert.ToString(dt.Rows(0)("USAPELLIDO1"))
                VOApe2 = Convert.ToString(dt.Rows(0)("USAPELLIDO2"))
                VOTelefono = Convert.ToString(dt.Rows(0)("USTELEFONOMOVIL"))
                VOEmail = Convert.ToString(dt.Rows(0)("USEMAIL"))
                VOTarjeta = Convert.ToString(dt.Rows(0)("USTARJETA"))
                VOCaducidada = Convert.ToString(dt.Rows(0)("USCADUCIDAD"))
                VOCVV = Convert.ToString(dt.Rows(0)("USCVC"))
                VOEmpresa = Convert.ToString(dt.Rows(0)("USEMPRESA"))
                VOReservaAnt = Trim(fila2.Cells("RESID").Value)
            Else
                MsgBox("No se ha podido encontrar al cliente", vbCritical)
                ConexionPrivaviaH.Close()
                Exit Sub
            End If
            ConexionPrivaviaH.Close()
        Next
        ' The message also appears when no rows were selected and nothing was copied.
        MsgBox("La proxima vez que abras nueva reserva te apareceran los dotos de esta reserva. si esta abierto el formulario, cierralo y vuelvelo a abrir")
    End Sub

    ''' <summary>
    ''' Colours the grid row by row, so it must run after the grid is filled. Checks run in order
    ''' and later ones overwrite earlier colours. For example, RESPAX 4 with DRESPAXREAL "0" first
    ''' turns orange, then black with white text.
    ''' </summary>
    Private Sub PintaReservas()
        For Each row As DataGridViewRow In DataGridViewgrreservas.Rows
            'PAX colores
            If row.Cells("RESPAX").Value = row.Cells("DRESPAXREAL").Value Then row.Cells("DRESPAXREAL").Style.BackColor = Color.Green
            If row.Cells("RESPAX").Value < row.Cells("DRESPAXREAL").Value Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Red
                row.Cells("DRESPAXREAL").Style.ForeColor = Color.White
            End If
            If row.Cells("RESPAX").Value > row.Cells("DRESPAXREAL").Value Then row.Cells("DRESPAXREAL").Style.BackColor = Color.Orange
            ' chk turns green when it equals RESPAX and light coral when it is below RESPAX and
            ' not "0". RESPAX itself turns green only when all three counts match.
            If row.Cells("RESPAX").Value = row.Cells("chk").Value Then row.Cells("chk").Style.BackColor = Color.Green
            If row.Cells("chk").Value < row.Cells("RESPAX").Value And row.Cells("chk").Value <> "0" Then row.Cells("chk").Style.BackColor = Color.LightCoral
            If row.Cells("DRESPAXREAL").Value = "0" Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Black
                row.Cells("DRESPAXREAL").Style.ForeColor = Color.White
            End If
            If row.Cells("RESPAX").Value = row.Cells("chk").Value And row.Cells("DRESPAXREAL").Value = row.Cells("chk").Value Then
                row.Cells("RESPAX").Style.BackColor = Color.Green
            End If

            'Coloreamos pagado o impagado
            If row.Cells("RESCHECKOUT").Value = "S" And row.Cells("RESPAGADO").Value = "N" Then
                row.Cells("RESCHECKOUT").Style.BackColor = Color.Red
                row.Cells("RESPAGADO").Style.BackColor = Color.Red
            End If

            'Coloreamos pagado o no
            If row.Cells("RESPAGADO").Value = "?" Then
                row.Cells("RESPAGADO").Style.BackColor = Color.DarkViolet
                row.Cells("RESPAGADO").Style.ForeColor = Color.White
            End If

            'Ponemos pago->texto
            Select Case row.Cells("RESTIPOPAGO").Value
                Case 1
                    row.Cells("pago").Value = "Pago en destino"
                Case 2
                    row.Cells("pago").Value = "Pago en efectivo"
                Case 3
                    row.Cells("pago").Value = "Pago con tarjeta"
                Case 4
                    row.Cells("pago").Value = "Pago en transferencia"
            End Select
        Next
    End Sub
End Class
