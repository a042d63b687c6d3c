Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Steps the door pass, the door list and the manual invoice share to write a PDF: the folder is
''' chosen in the screen's own dialog and the file takes the document number PDFPorrah as its name.
''' </summary>
Public Module DocumentosPDF

    ''' <summary>
    ''' Asks for the folder and opens a writer for doc on nombre.pdf there; ruta gets the file's path.
    ''' Returns Nothing when the user cancels or the folder can't be written.
    ''' </summary>
    Public Function CrearPDF(dialogo As FolderBrowserDialog, doc As Document, nombre As String, ByRef ruta As String) As PdfWriter
        dialogo.ShowNewFolderButton = True
        If dialogo.ShowDialog() <> DialogResult.OK Then Return Nothing
        PDFPorrah = nombre
        ruta = Path.Combine(dialogo.SelectedPath, nombre & ".pdf")
        Try
            Return PdfWriter.GetInstance(doc, New FileStream(ruta, FileMode.Create, FileAccess.Write, FileShare.None))
        Catch ex As Exception
            MsgBox("Aqui no se puede guardar" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>A borderless table cell; a header cell (gris) gets the grey background.</summary>
    Public Function CeldaPDF(texto As String, fuente As Font, alineado As Integer, Optional gris As Boolean = False) As PdfPCell
        Dim celda As New PdfPCell(New Phrase(texto, fuente))
        celda.HorizontalAlignment = alineado
        celda.Border = 0
        If gris Then celda.BackgroundColor = BaseColor.LightGray
        Return celda
    End Function

End Module
