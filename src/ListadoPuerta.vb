Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
''' <summary>
''' Everyone the door lets in on a date: the room reservations staying that night, the restaurant
''' bookings of the day and the manual passes (ACCESOSAMANO) valid that day, with a PDF of the list.
''' </summary>
Public Class ListadoPuerta

    ''' <summary>
    ''' Builds the door list for the date in DateTimePickerlispta. The three SELECTs are joined with
    ''' UNION ALL, so the grid's column names come from the first one (PAX, RESRNOMBRECOMPLETO,
    ''' donde, Desde, Hasta), and that is why the ORDER BY names RESRNOMBRECOMPLETO.
    ''' </summary>
    Private Sub PictureBoxaccrt_Click(sender As Object, e As EventArgs) Handles PictureBoxaccrt.Click
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A reservation stays the nights from RESFECHAINI to the night before RESFECHAFIN.
        Dim cmd As New SqlCommand("SELECT RESPAX AS PAX,rtrim(rtrim(isnull(USNOMBRE,'')) + ' ' + rtrim(isnull(USAPELLIDO1,'')) + ' ' + isnull(USAPELLIDO2,'')) AS RESRNOMBRECOMPLETO,
        'Habitaciones' AS donde,RESFECHAINI AS Desde,RESFECHAFIN AS Hasta
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        WHERE RESESTADO = 0 and RESFECHAINI <= @fecha and RESFECHAFIN > @fecha
        UNION ALL
        SELECT RESRPAX,RESRNOMBRECOMPLETO,'Restaurante ' + isnull(RESRHORA,''),RESRFECHARES,RESRFECHARES
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        WHERE RESRFECHARES = @fecha and RESRTESTADO IS NULL
        UNION ALL
        SELECT AMPAX,AMNOMBRE,AMDONDE,AMFECHA,AMFECHASALIDA
        FROM SHERCOGESTIONHOTEL.dbo.ACCESOSAMANO
        WHERE AMFECHA <= @fecha and isnull(AMFECHASALIDA,AMFECHA) >= @fecha
        order by RESRNOMBRECOMPLETO", conex)
        ' The parameter is typed Date and fed .Date, so the picker's time is dropped and every
        ' branch compares whole days. A manual pass with no AMFECHASALIDA counts only on its
        ' AMFECHA, through the isnull.
        cmd.Parameters.Add("@fecha", SqlDbType.Date).Value = DateTimePickerlispta.Value.Date
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar el listado" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        conex.Close()
        DataGridViewlispta.DataSource = dt
        ' Only the first three headers are renamed. Desde and Hasta keep their query aliases, and
        ' restaurant rows show the booking date in both.
        DataGridViewlispta.Columns(0).HeaderText = "Pax"
        DataGridViewlispta.Columns(0).Width = 35
        DataGridViewlispta.Columns(1).HeaderText = "Nombre"
        DataGridViewlispta.Columns(1).Width = 400
        DataGridViewlispta.Columns(2).HeaderText = "Lugar"
        DataGridViewlispta.Columns(2).Width = 180
    End Sub

    ''' <summary>
    ''' The list on screen as a PDF table in the chosen folder.
    ''' </summary>
    Private Sub PictureBoxpdf_Click(sender As Object, e As EventArgs) Handles PictureBoxpdf.Click
        ' The grid has no rows until the list has been loaded with the refresh button.
        If DataGridViewlispta.Rows.Count = 0 Then
            MsgBox("No hay nadie en el listado. Pulsa actualizar")
            Exit Sub
        End If
        Dim ruta As String = ""
        Dim doc As New Document(PageSize.A4)
        ' The file name is the picked day as ddMMyyyy plus the current time as HHmmss, so two
        ' exports of the same day get different names. Process.Start at the end opens the ruta
        ' that CrearPDF fills here.
        If CrearPDF(FolderBrowserDialogrt, doc, "ListadoPuerta" & DateTimePickerlispta.Value.ToString("ddMMyyyy") & "_" & Format(Now, "HHmmss"), ruta) Is Nothing Then Exit Sub
        ' The margins are set before doc.Open so that they also apply to the first page.
        doc.SetMargins(28.5, 28.5, 57, 57)
        Dim cabecera As iTextSharp.text.Font = FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.Black)
        Dim letra As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 9, BaseColor.Black)
        doc.Open()
        doc.Add(New Paragraph("Listado puerta " & DateTimePickerlispta.Value.ToString("dd/MM/yyyy"), FontFactory.GetFont("Helvetica-Bold", 16, BaseColor.Black)))
        doc.Add(New Paragraph("Número de documento: " & PDFPorrah, FontFactory.GetFont("Helvetica", 6, BaseColor.Black)))
        doc.Add(New Paragraph(" ", letra))
        Dim tabla As New PdfPTable(5)
        tabla.WidthPercentage = 100
        ' The relative widths add up to 100 and follow the query's column order: Pax, Nombre,
        ' Lugar, Desde, Hasta.
        tabla.SetWidths(New Single() {8, 46, 22, 12, 12})
        For Each titulo As String In {"Pax", "Nombre", "Lugar", "Desde", "Hasta"}
            tabla.AddCell(CeldaPDF(titulo, cabecera, Element.ALIGN_LEFT, True))
        Next
        ' Each grid row adds exactly five cells, one per query column, which keeps the table's
        ' rows aligned. Date values print as dd/MM/yyyy, and a DBNull, such as a missing
        ' AMFECHASALIDA, prints as empty text.
        For Each fila As DataGridViewRow In DataGridViewlispta.Rows
            For Each celda As DataGridViewCell In fila.Cells
                Dim valor As Object = celda.Value
                tabla.AddCell(CeldaPDF(If(TypeOf valor Is Date, CDate(valor).ToString("dd/MM/yyyy"), Convert.ToString(valor)), letra, Element.ALIGN_LEFT))
            Next
        Next
        doc.Add(tabla)
        doc.Close()
        Process.Start(ruta)
    End Sub

    ''' <summary>
    ''' Closing the form also removes its button from Principal's FlowLayoutBotones, matched by the
    ''' button's text being the same as this form's caption.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        For Each elcontrol As Control In Principal.FlowLayoutBotones.Controls
            If elcontrol.Text = Text Then
                elcontrol.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
