Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
''' <summary>
''' Grid is read-only; users cannot add, delete or edit rows.
''' </summary>
Public Class PaseManual
    ''' <summary>
    ''' Stores the pass in ACCESOSAMANO, where the door list finds it every day from Desde to Hasta,
    ''' and prints it.
    ''' </summary>
    Private Sub PictureBoxAsigTra_Click(sender As Object, e As EventArgs) Handles PictureBoxAsigTra.Click
        ' The name is checked after trimming, so a name made only of spaces counts as missing.
        If TextBoxNR2APEMR.Text.Trim = "" Then
            MsgBox("No has puesto el nombre")
            Exit Sub
        End If
        ' Pax has to pass IsNumeric because the same trimmed text is converted with CInt for @pax
        ' and printed on the pass.
        If Not IsNumeric(TextBox1.Text.Trim) Then
            MsgBox("No has puesto el pax")
            Exit Sub
        End If
        ' Only the date parts are compared, so a pass that starts and ends on the same day is
        ' accepted.
        If DateTimePickerconhab.Value.Date < DateTimePicker1.Value.Date Then
            MsgBox("La fecha hasta no puede ser anterior a la fecha desde")
            Exit Sub
        End If
        ' The upper-case name is written back to the box, so the stored row and the printed pass
        ' carry the same text.
        TextBoxNR2APEMR.Text = TextBoxNR2APEMR.Text.Trim.ToUpper()

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' AMDONDE gets the literal "Pase manual", the value PictureBox1_Click filters on; changing
        ' one without the other hides these passes from the list.
        Dim cmd As New SqlCommand("INSERT INTO ACCESOSAMANO (AMNOMBRE,AMPAX,AMDONDE,AMFECHA,AMEMPEADO,AMFECHASALIDA)
        VALUES (@nombre,@pax,@donde,@fecha,@empleado,@fechasalida)", conex)
        cmd.Parameters.AddWithValue("@nombre", TextBoxNR2APEMR.Text)
        cmd.Parameters.AddWithValue("@pax", CInt(TextBox1.Text.Trim))
        cmd.Parameters.AddWithValue("@donde", "Pase manual")
        ' Both dates go as SqlDbType.Date, so the time of day in the pickers is dropped.
        cmd.Parameters.Add("@fecha", SqlDbType.Date).Value = DateTimePicker1.Value.Date
        cmd.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        cmd.Parameters.Add("@fechasalida", SqlDbType.Date).Value = DateTimePickerconhab.Value.Date
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido guardar el pase" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        conex.Close()
        ' Reloads the grid with the same Desde and Hasta. The new pass always appears there, since
        ' its AMFECHA equals Desde and its AMFECHASALIDA equals Hasta, which meets both sides of
        ' the overlap test.
        PictureBox1_Click(sender, e)

        Dim ruta As String = ""
        Dim doc As New Document(PageSize.A6)
        ' The pass is already stored here, so stopping when CrearPDF returns Nothing only skips
        ' the printout.
        If CrearPDF(FolderBrowserDialogch, doc, "PaseManual" & Format(Now, "ddMMyyyyHHmmss"), ruta) Is Nothing Then Exit Sub
        Dim grande As iTextSharp.text.Font = FontFactory.GetFont("Helvetica-Bold", 16, BaseColor.Black)
        Dim normal As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 12, BaseColor.Black)
        doc.Open()
        doc.Add(New Paragraph("Pase puerta", grande))
        doc.Add(New Paragraph(" ", normal))
        doc.Add(New Paragraph(TextBoxNR2APEMR.Text, grande))
        doc.Add(New Paragraph("Pax: " & TextBox1.Text.Trim, normal))
        doc.Add(New Paragraph("Desde " & DateTimePicker1.Value.ToString("dd/MM/yyyy") & " hasta " & DateTimePickerconhab.Value.ToString("dd/MM/yyyy"), normal))
        doc.Add(New Paragraph(" ", normal))
        doc.Add(New Paragraph("Número de documento: " & PDFPorrah, FontFactory.GetFont("Helvetica", 6, BaseColor.Black)))
        doc.Close()
        ' Opens the finished file with the program the system associates with PDFs.
        Process.Start(ruta)
        ' Only the name is cleared; pax and dates stay for the next pass.
        TextBoxNR2APEMR.Text = ""
    End Sub

    ''' <summary>
    ''' Lists the manual passes valid on some day from Desde to Hasta.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A pass is listed when its span overlaps the range. One from the 10th to the 14th shows
        ' for Desde 12th and Hasta 20th, as 10 <= 20 and 14 >= 12. The left join keeps passes
        ' whose employee has no EMPLEADOS row, with Usuario empty.
        Dim cmd As New SqlCommand("SELECT AMNOMBRE as Nombre,AMPAX as Pax,AMFECHA as Desde,AMFECHASALIDA as Hasta,EMUSUARIO as Usuario
        FROM SHERCOGESTIONHOTEL.dbo.ACCESOSAMANO
        left join EMPLEADOS on EMID = AMEMPEADO
        WHERE AMDONDE = @donde and AMFECHA <= @hasta and AMFECHASALIDA >= @desde
        order by AMFECHA,AMNOMBRE", conex)
        cmd.Parameters.AddWithValue("@donde", "Pase manual")
        cmd.Parameters.Add("@desde", SqlDbType.Date).Value = DateTimePicker1.Value.Date
        cmd.Parameters.Add("@hasta", SqlDbType.Date).Value = DateTimePickerconhab.Value.Date
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los pases" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        conex.Close()
        ' The grid's headers come from the column aliases in the SELECT.
        DataGridViewconhab.DataSource = dt
    End Sub

    ''' <summary>
    ''' Door icon in the top-right panel closes this screen.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        MyBase.Dispose()
        Close()
    End Sub
End Class
