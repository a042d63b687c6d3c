' Exports the detail grid to a new Excel worksheet, keeps the form's toolbar button in step with
' closing, and lists unassigned reservations for a chosen date. The export writes headers and
' values only for visible grid columns, so each sheet row lines up with the header row. It then
' adds a title and a logo above the table and leaves Excel open for the user. The lookup runs a
' parameterized query and binds the result straight to a second grid.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click

        ' The wait cursor is set before Excel starts, and the Finally block restores it whether or
        ' not the export succeeds.
        Me.Cursor = Cursors.WaitCursor
        Dim applicacionExcel As Microsoft.Office.Interop.Excel.Application
        Dim libroTrabajo As Microsoft.Office.Interop.Excel.Workbook
        Dim hojaTrabajo As Microsoft.Office.Interop.Excel.Worksheet

        Try
        applicacionExcel = New Microsoft.Office.Interop.Excel.Application
        libroTrabajo = applicacionExcel.Workbooks.Add
        'crear hoja de trabajo
        hojaTrabajo = libroTrabajo.Worksheets.Add
        'Establecer los datos
        'Inicializacion de variables

        Dim numcolumnas As Integer = DataGridViewgrdetalle.ColumnCount
        Dim numregistros As Integer = DataGridViewgrdetalle.RowCount
        ' y is the next free sheet column and moves on only for visible columns, so hidden columns
        ' leave no gaps; with A visible, B hidden and C visible, the headers land in sheet columns
        ' 1 and 2.
        Dim y As Integer = 1
        'Escribimos los encabezados
        For i = 1 To numcolumnas
            If DataGridViewgrdetalle.Columns(i - 1).Visible = True Then
                hojaTrabajo.Cells(7, y) = DataGridViewgrdetalle.Columns(i - 1).HeaderText.ToString
                hojaTrabajo.Cells(7, y).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                hojaTrabajo.Cells(7, y).Font.Bold = True
                y = y + 1
            End If
        Next
        ' x places data cells the same way and is reset after each row, so every row starts at
        ' column 1 and matches its header.
        Dim x As Integer = 1
        For i = 0 To numregistros - 1
            For j = 0 To numcolumnas - 1
                If DataGridViewgrdetalle.Columns(j).Visible = True Then
                    ' Grid row i goes to sheet row i + 8, just below the header row 7.
                    hojaTrabajo.Cells(i + 8, x) = DataGridViewgrdetalle.Rows(i).Cells(j).Value
                    x = x + 1
                End If
            Next
            x = 1
        Next
        hojaTrabajo.Rows(7).Font.Bold = 1
        hojaTrabajo.Rows(7).HorizontalAlignment = 3

        ' AutoFit runs after all values are written, so widths fit both headers and data.
        hojaTrabajo.Columns.AutoFit()


        Dim celdaO As Object = hojaTrabajo.Cells(1, 1)

        Dim xPos As Double
        Dim yPos As Double

        xPos = celdaO.Offset(0, 1).Left - celdaO.Left
        Dim widthxCol As Single
        widthxCol = celdaO.Left + xPos / 2 - 120
        If widthxCol < 1 Then
            widthxCol = 1
        End If

        yPos = celdaO.Offset(1, 0).Top - celdaO.Top
        Dim heightyCol As Single
        heightyCol = celdaO.Top + yPos / 2 - 77.5
        If heightyCol < 1 Then
            heightyCol = 1
        End If

        With hojaTrabajo.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        ' The title goes in D4, and rows 1 to 6 stay free for the title and logo above the table.
        hojaTrabajo.Cells(4, 4).value = "Listado hospedados"

        Dim ruta As String = Path.Combine(Application.StartupPath, "logo.PNG")
        ' The embedded image is written to a file because AddPicture takes a path; each export
        ' overwrites it.
        My.Resources.Logo.Save(ruta)
        ' The picture is linked and saved with the document at 5,5 points, sized 100 by 80.
        hojaTrabajo.Shapes.AddPicture(ruta, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)


        ' Excel is shown and not quit, so the workbook stays open for the user after the
        ' references are cleared.
        applicacionExcel.Application.Visible = True
        hojaTrabajo = Nothing
        libroTrabajo = Nothing
        applicacionExcel = Nothing
        Catch ex As Exception
            ' Excel stays invisible until the end, so an instance started before a failure is quit
            ' here.
            If applicacionExcel IsNot Nothing Then
                applicacionExcel.Quit()
                applicacionExcel = Nothing
            End If
            MsgBox("No se ha podido exportar" & vbLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub GestionReservas_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Disposing the main form's panel button with this text removes it from the panel.
        For Each c As Control In Principal.FlowLayoutBotones.Controls
            If c.Text = "Gestión de reservas" Then

                c.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub
    Private Sub PictureBox6_Click_1(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim cn6 As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cn6.Open()
        If cn6.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim selshercoH6 As String
        ' Returns each reservation once per room-and-bed type label for detail rows on that date
        ' that have no room yet, limited to reservations with state 0.
        selshercoH6 = "select distinct dresidreserva as Reserva, CHNOMBRE + '-' + TCNOMBRECAMA as Tipo from DETALLERESERVAS
        left join HABITACIONES on DRESTIPOCAMA = HAIDCAMA and HATIPOHABITACION = DRESTIPOHAB
        left join TIPOHABITACION on CHID = DRESTIPOHAB
        left join TIPOCAMA on TCID = DRESTIPOCAMA
        left join reservas on resid = dresidreserva
        where DRESFECHA = @fecha and DRESHABITACION is null and RESESTADO = 0"

        Dim command6 As SqlCommand = New SqlCommand(selshercoH6, cn6)
        ' Passes only the date part so the time of day is dropped. The value is sent as a date,
        ' not as text.
        command6.Parameters.AddWithValue("@fecha", DateTimePickersinasig.Value.Date)
        Dim adapter6 As SqlDataAdapter = New SqlDataAdapter(command6)
        Dim table6 As DataTable = New DataTable()

        ' Allows the query up to 100 seconds.
        command6.CommandTimeout = 100

        Try
            ' If Fill fails, the connection is closed and the grid keeps its previous contents.
            adapter6.Fill(table6)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar las no aignadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            cn6.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        cn6.Close()

        ' Binding replaces what the grid showed; an empty result leaves it with no rows.
        DataGridViewsinaigth.DataSource = table6

    End Sub
End Class
