Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
''' <summary>
''' Meal tickets of the reservation ITreserva chosen in GestionReservas: one ticket per day and
''' meal of its meal extras (EXTRASRESERVA products of the dining-room categories), with the
''' guest name, the régimen and the stay from the IT* globals. They go to a PDF, one ticket-sized
''' page each, which is opened like the program's other documents.
''' </summary>
Public Class imprimirtickets

    ''' <summary>
    ''' Fills the header labels from the IT* globals and binds the reservation's meals, one grid row
    ''' per ticket.
    ''' </summary>
    Private Sub imprimirtickets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelitres.Text = ITreserva
        Labelitnom.Text = itnombre
        Labelitreg.Text = ITregimen
        ' Mid keeps the first ten characters of each stay date, dropping any time part that
        ' follows, and every ticket uses the same cut.
        Labelitfechas.Text = Mid(ITfecini, 1, 10) & " - " & Mid(ITfecfin, 1, 10)

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The same meal products that GestionReservasRest lists for guests; 359 is the salon hire.
        Dim cmd As New SqlCommand("SELECT FORMAT(ARFECHA,'dd/MM/yyyy') as Fecha,Nombre as Servicio,sum(ARCANTIDAD) as Pax
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on IDProducto = ARTIPOPRODICTO
        where ARRESERVA = @reserva and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and ARTIPOPRODICTO not in (359)
        group by ARFECHA,Nombre
        order by ARFECHA,Nombre", conex)
        ' A Nothing reservation is sent as an empty string, so the parameter always has a value.
        cmd.Parameters.AddWithValue("@reserva", If(ITreserva, ""))
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            ' Rows are grouped by day and product, with Pax as the summed quantity. Two extras of
            ' 2 and 1 for the same product on the same day give one row with Pax 3, and so one
            ' ticket.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las comidas de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        ' The print handler reads the cells by the query's aliases Fecha, Servicio and Pax, so
        ' renaming one breaks the tickets.
        DataGridViewit.DataSource = dt
    End Sub

    Private Sub PictureBoxitimp_Click(sender As Object, e As EventArgs) Handles PictureBoxitimp.Click
        If DataGridViewit.Rows.Count = 0 Then
            MsgBox("La reserva no tiene comidas para imprimir tickets", MsgBoxStyle.Critical)
            Exit Sub
        End If
        FolderBrowserDialogit.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialogit.ShowNewFolderButton = True
        If FolderBrowserDialogit.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' The time of day keeps prints in one folder apart: reservation 1234 printed at 14:05:09
        ' gives Tickets1234_140509.pdf. FileMode.Create below overwrites a file from the same
        ' second.
        Dim Archivo As String = Path.Combine(FolderBrowserDialogit.SelectedPath, "Tickets" & ITreserva & "_" & Format(Date.Now, "HHmmss") & ".pdf")

        Me.Cursor = Cursors.WaitCursor
        ' A ticket-printer page: 80 mm wide.
        Dim documento As New Document(New Rectangle(226.0F, 300.0F))
        ' Margins of 14 points (about 5 mm) leave 198 points of text width per line.
        documento.SetMargins(14.0F, 14.0F, 14.0F, 14.0F)
        Try
            ' The writer must be bound to the document before Open. A folder without write access
            ' fails here, before any page is made.
            PdfWriter.GetInstance(documento, New FileStream(Archivo, FileMode.Create, FileAccess.Write, FileShare.None))
        Catch ex As Exception
            MsgBox("Aqui no se puede guardar", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        documento.AddTitle("Tickets comedor")
        documento.AddCreationDate()
        documento.Open()
        Dim normal As iTextSharp.text.Font = FontFactory.GetFont(FontFactory.HELVETICA, 9)
        Dim negrita As iTextSharp.text.Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 10)
        Dim grande As iTextSharp.text.Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 16)
        ' primero makes NewPage run only between tickets, so N meal rows give N pages, one ticket
        ' each.
        Dim primero As Boolean = True
        For Each fila As DataGridViewRow In DataGridViewit.Rows
            If Not primero Then documento.NewPage()
            primero = False
            AñadeLinea(documento, "TICKET DE COMEDOR", negrita)
            AñadeLinea(documento, "Reserva nº " & ITreserva, normal)
            AñadeLinea(documento, itnombre, normal)
            AñadeLinea(documento, "Régimen: " & ITregimen, normal)
            AñadeLinea(documento, "Estancia: " & Mid(ITfecini, 1, 10) & " - " & Mid(ITfecfin, 1, 10), normal)
            AñadeLinea(documento, " ", normal)
            AñadeLinea(documento, Convert.ToString(fila.Cells("Servicio").Value), grande)
            AñadeLinea(documento, Convert.ToString(fila.Cells("Fecha").Value), grande)
            AñadeLinea(documento, "Pax: " & Convert.ToString(fila.Cells("Pax").Value), grande)
        Next
        ' Closing writes the file and releases it before it is opened.
        documento.Close()
        Me.Cursor = Cursors.Default

        ' Process.Start hands the PDF to the program the system associates with the file type.
        System.Diagnostics.Process.Start(Archivo)
        MsgBox("Documento creado con éxito")
    End Sub

    ''' <summary>
    ''' Each call adds one centred paragraph in the given font, so the ticket's line order is the
    ''' order of the calls.
    ''' </summary>
    Private Sub AñadeLinea(documento As Document, texto As String, fuente As iTextSharp.text.Font)
        Dim linea As New Paragraph(texto, fuente)
        linea.Alignment = Element.ALIGN_CENTER
        documento.Add(linea)
    End Sub

    Private Sub PictureBoxitsal_Click(sender As Object, e As EventArgs) Handles PictureBoxitsal.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A disposed form can't be shown again, so each opening needs a new instance whose Load reads
    ''' the IT* globals afresh.
    ''' </summary>
    Private Sub imprimirtickets_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
