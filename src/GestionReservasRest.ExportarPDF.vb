' Exports the reservations shown in DataGridViewgrrt to a PDF in a folder the user picks, then
' opens it. The click handler builds a time-stamped file name, which it also stores in PDFPorrah,
' and removes any older file with that name. It then writes through a PdfWriter bound to a
' FileStream that the Finally block disposes. A single 12-column table gets one gray header row,
' then twelve cells per grid row taken from named grid columns, with database nulls turned into
' empty text. The table is added once after the loop, and iText splits it over as many pages as
' needed.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports iTextSharp.text.pdf
Imports System.IO
Partial Public Class GestionReservasRest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole export on the UI thread; cancelling the folder dialog returns before
    ''' PDFPorrah is touched and before any file is created.
    ''' </summary>
    Private Sub PictureBoxrtpdf_Click(sender As Object, e As EventArgs) Handles PictureBoxrtpdf.Click
        ' Rooting the dialog at MyComputer lets the user browse every drive, and the new-folder
        ' button lets them create a target folder from the dialog itself.
        FolderBrowserDialogrt.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialogrt.ShowNewFolderButton = True
        If FolderBrowserDialogrt.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Ruta As String = FolderBrowserDialogrt.SelectedPath
        Dim document As Document
        Dim writer As PdfWriter
        Dim cb As PdfContentByte
        Dim bf As BaseFont
        Dim RutaDocumento As String

        RutaDocumento = My.Application.Info.DirectoryPath.ToString()

        'Formación del nombre del PDF
        Dim CadenaDia, CadenaMes, CadenaAno As String
        ' Day, month and year are taken as two, two and four digits, whatever the short date
        ' pattern of the system.
        CadenaDia = Date.Now.ToString("dd")
        CadenaMes = Date.Now.ToString("MM")
        CadenaAno = Date.Now.ToString("yyyy")
        PDFPorrah = ""
        ' Hour, minute and second are each padded to two digits, so at 09:05:07 the name ends in
        ' 090507; two exports in the same second produce the same name, and the older file is then
        ' removed below.
        Dim horas As Int16 = Convert.ToInt16(TimeOfDay.Hour)
        Dim minutos As Int16 = Convert.ToInt16(TimeOfDay.Minute)
        Dim segundos As Int16 = Convert.ToInt16(TimeOfDay.Second)

        PDFPorrah = "Reservas" & CadenaDia & CadenaMes & CadenaAno & Format(horas, "00") & Format(minutos, "00") & Format(segundos, "00")

        ' The file goes straight into the chosen folder under the time-stamped name.
        Dim Archivo As String = Ruta & "\" & PDFPorrah & ".pdf"

        'DEFINICIÓN DE LOS COLORES USADOS EN EL DOCUMENTO
        Dim Color1 As New BaseColor(218, 141, 27)
        Dim Color2 As New BaseColor(0, 74, 75)
        Dim Color3 As New BaseColor(139, 18, 2)

        'CREACIÓN DEL DOCUMENTO PDF
        document = New Document(PageSize.A4.Rotate())

        'COMPROBAR EXISTENCIA DEL FICHERO
        If System.IO.File.Exists(Archivo) Then

            'El archivo PDF ya existe, comprobar que no está abierto, cerrarlo.
            'El fichero está abierto, cerrarlo
            If (document.IsOpen) Then document.Close()
            'El método delete lanza una excepción si el archivo está en uso, detectar esta situación
            Try
                'Borrar el archivo
                System.IO.File.Delete(Archivo)
            Catch ex As Exception
                ' If Delete throws, the export stops before any stream is opened, so the existing
                ' file stays as it was and nothing new is written.
                MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical) : Me.Cursor = Cursors.Default : Exit Sub
            End Try
        End If

        'OPCIÓN DE GUARDADO DEL NUEVO FICHERO
        If Dir(Archivo, FileAttribute.Archive) <> "" Then
            ' Second check: Dir returns a name only while a file with the Archive attribute is
            ' still there, and Kill removes it; a failure again ends the export before writing.
            Try
                Kill(Archivo)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical) : Me.Cursor = Cursors.Default : Exit Sub
            End Try
        End If
        ' FileMode.Create creates the file or truncates it, and FileShare.None keeps other
        ' processes from opening it while iText writes.
        Dim fsPdf As New FileStream(Archivo, FileMode.Create, FileAccess.Write, FileShare.None)
        ' GetInstance binds the writer to both the document and the stream, so content added to
        ' the document from here on is encoded into fsPdf.
        writer = PdfWriter.GetInstance(document, fsPdf)
        ' The Finally block disposes the stream whatever happens inside; an exception still
        ' propagates, so neither the file launch nor the success message runs in that case.
        Try

        'ESTABLECIMIENTO DE PROPIEDADES DEL DOCUMENTO
        document.AddTitle("Reservas Restaurante")
        document.AddAuthor("Gruposherco")
        document.AddCreationDate()
        document.AddSubject("Reservas Restaurante")
        ' Margins are in points, at 72 per inch: 28.5 left and right, 105 at the top and 57 at the
        ' bottom, which apply to every page.
        document.SetMargins(28.5, 28.5, 105, 57)
        ''–define fonts
        Dim _standardFont1 As Font = FontFactory.GetFont(FontFactory.HELVETICA, 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
        Dim _standardFontT1 As Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 8, iTextSharp.text.Font.NORMAL, Color3)
        Dim _standardFontT2 As Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 8, iTextSharp.text.Font.NORMAL, Color2)
        Dim _standardFontN As Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
        Dim _standardFontNB As Font = FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)


        'Tabla maestra de salvaguarda
        Dim _pdftable As New PdfPTable(12)
        Dim _El_OK(12) As Object
        ' The page event object is attached before Open so that its callbacks fire from the first
        ' page on.
        Dim ev As New CClassPDFPagert
        writer.PageEvent = ev

        ' Open comes after the metadata, margins and page event are set, so they take effect from
        ' the first page it starts.
        document.Open()
        _pdftable.WidthPercentage = 100 'Es un porcentage de la hoja, ha de estar entre 30 y 100

        ' The document is landscape A4, and these widths are relative: they sum to 97, so NOMBRE
        ' (28) takes about 29 % of the row and OK (2) about 2 %.
        Dim widths() As Single = New Single() {2, 5, 4, 28, 7, 3, 4, 4, 14, 4, 8, 14}
        _pdftable.SetWidths(widths)

        '==============================================================================================================
        'GENERACIÓN DEL ENCABEZADO DEL LISTADO DE RESERVAS
        Dim _positionCell As Integer = 0

        ' AddCell fills cells left to right, so the order in which these twelve header cells are
        ' added below fixes which column each title heads.
        Dim _CabOK As Object = New PdfPCell(New Phrase("OK", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabMesa As Object = New PdfPCell(New Phrase("MESA", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabPax As Object = New PdfPCell(New Phrase("PAX", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabNombre As Object = New PdfPCell(New Phrase("NOMBRE", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabServicio As Object = New PdfPCell(New Phrase("SERVICIO", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabProc As Object = New PdfPCell(New Phrase("PROC", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabHabit As Object = New PdfPCell(New Phrase("HABIT", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabResv As Object = New PdfPCell(New Phrase("RESV", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabGrupo As Object = New PdfPCell(New Phrase("GRUPO", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabHora As Object = New PdfPCell(New Phrase("HORA", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabComedor As Object = New PdfPCell(New Phrase("COMEDOR", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))
        Dim _CabObserv As Object = New PdfPCell(New Phrase("OBSERVACIÓN", FontFactory.GetFont(FontFactory.HELVETICA, 6, BaseColor.BLACK)))

        _CabOK.HorizontalAlignment = Element.ALIGN_CENTER
        _CabOK.VerticalAlignment = Element.ALIGN_TOP
        _CabOK.BackgroundColor = BaseColor.LightGray
        _CabMesa.HorizontalAlignment = Element.ALIGN_CENTER
        _CabMesa.VerticalAlignment = Element.ALIGN_TOP
        _CabMesa.BackgroundColor = BaseColor.LightGray
        _CabPax.HorizontalAlignment = Element.ALIGN_CENTER
        _CabPax.VerticalAlignment = Element.ALIGN_TOP
        _CabPax.BackgroundColor = BaseColor.LightGray
        _CabNombre.HorizontalAlignment = Element.ALIGN_CENTER
        _CabNombre.VerticalAlignment = Element.ALIGN_TOP
        _CabNombre.BackgroundColor = BaseColor.LightGray
        _CabServicio.HorizontalAlignment = Element.ALIGN_CENTER
        _CabServicio.VerticalAlignment = Element.ALIGN_TOP
        _CabServicio.BackgroundColor = BaseColor.LightGray
        _CabProc.HorizontalAlignment = Element.ALIGN_CENTER
        _CabProc.VerticalAlignment = Element.ALIGN_TOP
        _CabProc.BackgroundColor = BaseColor.LightGray
        _CabHabit.HorizontalAlignment = Element.ALIGN_CENTER
        _CabHabit.VerticalAlignment = Element.ALIGN_TOP
        _CabHabit.BackgroundColor = BaseColor.LightGray
        _CabResv.HorizontalAlignment = Element.ALIGN_CENTER
        _CabResv.VerticalAlignment = Element.ALIGN_TOP
        _CabResv.BackgroundColor = BaseColor.LightGray
        _CabGrupo.HorizontalAlignment = Element.ALIGN_CENTER
        _CabGrupo.VerticalAlignment = Element.ALIGN_TOP
        _CabGrupo.BackgroundColor = BaseColor.LightGray
        _CabHora.HorizontalAlignment = Element.ALIGN_CENTER
        _CabHora.VerticalAlignment = Element.ALIGN_TOP
        _CabHora.BackgroundColor = BaseColor.LightGray
        _CabComedor.HorizontalAlignment = Element.ALIGN_CENTER
        _CabComedor.VerticalAlignment = Element.ALIGN_TOP
        _CabComedor.BackgroundColor = BaseColor.LightGray
        _CabObserv.HorizontalAlignment = Element.ALIGN_CENTER
        _CabObserv.VerticalAlignment = Element.ALIGN_TOP
        _CabObserv.BackgroundColor = BaseColor.LightGray
        _pdftable.AddCell(_CabOK)
        _pdftable.AddCell(_CabMesa)
        _pdftable.AddCell(_CabPax)
        _pdftable.AddCell(_CabNombre)
        _pdftable.AddCell(_CabServicio)
        _pdftable.AddCell(_CabProc)
        _pdftable.AddCell(_CabHabit)
        _pdftable.AddCell(_CabResv)
        _pdftable.AddCell(_CabGrupo)
        _pdftable.AddCell(_CabHora)
        _pdftable.AddCell(_CabComedor)
        _pdftable.AddCell(_CabObserv)
        ' Marking the first row as header makes iText repeat it at the top of each page the table
        ' spills onto.
        _pdftable.HeaderRows = 1

        '------------------------------------------------------------------
        'PROCESO PRINCIPAL DE IMPRESIÓN DEL DOCUMENTO
        Dim _counter As Integer = 1
        Dim salvaguarda As String = ""
        Dim Alinear As Integer = 0

        ' Each grid row must add exactly twelve cells, matching the table's column count; one more
        ' or one fewer shifts every later value into the wrong column. Each name passed to Cells
        ' must match a grid column name, or the lookup throws.
        For Each row As DataGridViewRow In DataGridViewgrrt.Rows

            Dim _serv As String = ""
            Dim _grupo As String = ""

            Dim _CajaNumR As Object = row.Cells("RESRPAX").Value
            Dim _CajaNMbR As Object = row.Cells("RESRNOMBRECOMPLETO").Value
            Dim _CajaHORAS As Object = row.Cells("tipocomida").Value
            Dim _CajaObserv As Object = row.Cells("habitacion").Value
            ' AndAlso skips the text comparison for database nulls; when habitacion is Hosp, the
            ' meal type is blanked, so the SERVICIO cell of that row prints nothing.
            If _CajaObserv IsNot DBNull.Value AndAlso _CajaObserv = "Hosp" Then
                _CajaHORAS = ""
            End If

            Dim _ID_Mesa As Object = row.Cells("habitacion").Value
            Dim _ID_Grupo As Object = row.Cells("RESGRUPO").Value
            Dim _CajaNumPax As Object = row.Cells("RESrid").Value
            Dim _HoraProg As Object = row.Cells("RESRHORA").Value
            Dim _NombreComedor As Object = row.Cells("COMNOMBRE").Value
            Dim _Observac As Object = row.Cells("RESROBSERVACION").Value
            Dim _Procede As Object = row.Cells("RESPROCEDENCIA").Value

            'SERVICIO
            salvaguarda = _serv
            ' The OK and MESA columns receive _serv and _grupo, which stay empty, so both cells
            ' print blank but still fill their positions in the row.
            Dim _CeldaServ As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaServ.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaServ)

            'ID_Mesa = Numero de la mesa. (Tenga mesa el servicio o no)
            '-----------------------------------------------------------
            'NOMBRE DEL GRUPO
            salvaguarda = _grupo
            Dim _CeldaMesa As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_LEFT
            _CeldaMesa.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaMesa)
            '-----------------------------------------------------------
            'NUMERO DE PARTICIPANTES
            salvaguarda = Convert.ToString(_CajaNumR)
            ' Convert.ToString turns DBNull into an empty string, so the PAX, NOMBRE and SERVICIO
            ' values need no null check.
            Dim _CeldaPax As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaPax.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaPax)
            '-----------------------------------------------------------
            'NOMBRE DEL PARTICIPANTE
            salvaguarda = Convert.ToString(_CajaNMbR)
            Dim _CeldaNombre As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_LEFT
            _CeldaNombre.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaNombre)
            '-----------------------------------------------------------
            'Tipo de comida (Cena, comida, desayuno)
            salvaguarda = Convert.ToString(_CajaHORAS)
            Dim _CeldaTipo As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_LEFT
            _CeldaTipo.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaTipo)
            '-----------------------------------------------------------
            'Procedencia
            Dim Procede As String = ""
            ' The origin code maps to a two-letter label: 1 gives HS, 2 BO, 3 HB and 4 EX, while
            ' null, empty or any other value prints RT.
            If _Procede Is DBNull.Value Then _Procede = ""
            Select Case _Procede
                Case "1"
                    Procede = "HS"
                Case "2"
                    Procede = "BO"
                Case "3"
                    Procede = "HB"
                Case "4"
                    Procede = "EX"
                Case Else
                    Procede = "RT"
            End Select

            salvaguarda = Procede
            Dim _CeldaProc As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaProc.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaProc)

            'habitacion
            If _ID_Mesa Is DBNull.Value Then _ID_Mesa = ""
            ' Assigning an Object straight to a String cannot convert DBNull, so habitacion,
            ' RESGRUPO, COMNOMBRE and RESROBSERVACION are each replaced with an empty string
            ' first.
            salvaguarda = _ID_Mesa
            Dim _CeldaHabit As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaHabit.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaHabit)

            ' REGISTRO DE RESERVA
            If _CajaNumPax Is DBNull.Value Then _CajaNumPax = ""
            ' The RESV cell is added empty for every row; it still has to be added to keep the row
            ' at twelve cells.
            salvaguarda = ""
            Dim _CeldaResv As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaResv.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaResv)

            '-----------------------------------------------------------
            'NOMBRE DEL GRUPO
            If _ID_Grupo Is DBNull.Value Then _ID_Grupo = ""
            salvaguarda = _ID_Grupo
            Dim _CeldaGrupo As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_LEFT
            _CeldaGrupo.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaGrupo)
            '-----------------------------------------------------------
            'HORA DE RESERVA
            Dim HoraCom As String = Convert.ToString(_HoraProg)
            ' Only the first five characters are kept, so a time text such as 13:30:00 prints as
            ' 13:30; a shorter text prints whole, and DBNull prints empty.
            salvaguarda = Mid(HoraCom, 1, 5)
            Dim _CeldaHora As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_CENTER
            _CeldaHora.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaHora)
            '-----------------------------------------------------------
            'NOMBRE SALA COMEDOR
            If _NombreComedor Is DBNull.Value Then _NombreComedor = ""
            salvaguarda = _NombreComedor
            Dim _CeldaComedor As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            Alinear = Element.ALIGN_LEFT
            _CeldaComedor.HorizontalAlignment = Alinear
            _pdftable.AddCell(_CeldaComedor)
            '-----------------------------------------------------------
            'OBSERVACIÓN
            If _Observac Is DBNull.Value Then _Observac = ""
            salvaguarda = _Observac
            Dim _CeldaObserv As New PdfPCell(New Phrase(salvaguarda, _standardFont1))
            _CeldaObserv.HorizontalAlignment = Element.ALIGN_LEFT
            _pdftable.AddCell(_CeldaObserv)

        Next

        ' The cursor is set back to default before the table is written; the early exits above
        ' reset it as well.
        Me.Cursor = Cursors.Default

        'AÑADIR TABLA Y CERRAR DOCUMENTO
        document.Add(_pdftable)
        ' Close writes out the pending content and finishes the PDF, and it must run before the
        ' stream is disposed.
        document.Close()
        Finally
            ' Disposing the stream after Close releases the file, so the program that
            ' Process.Start opens for the .pdf extension can read it.
            fsPdf.Dispose()
        End Try

        'MOSTRAR DOCUMENTO CREADO
        System.Diagnostics.Process.Start(Archivo)
        MsgBox("Documento creado con éxito")
    End Sub

End Class
