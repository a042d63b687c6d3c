Imports System.IO
Imports System.Xml
''' <summary>
''' The police communication: the guests ListadoHospedadosDia lists for a date range are written as
''' an XML file to the folder chosen in FolderBrowserDialogenv, and the SES.Hospedajes button opens
''' the portal where it is sent.
''' </summary>
Public Class EnvioListadoGC
    Inherits ListadoHospedadosDia

    Friend WithEvents PictureBoxfgc As PictureBox
    Friend WithEvents PictureBox4 As PictureBox

    Public Sub New()
        Name = "EnvioListadoGC"
        Text = "Crear fichero Guardia Civil"
        Label24.Text = Text
        PictureBoxfgc = New PictureBox With {.Name = "PictureBoxfgc", .Location = New Point(360, 46), .Size = New Size(196, 32),
            .BackgroundImage = My.Resources.Resources.BTNLARGOfgc, .BackgroundImageLayout = ImageLayout.Stretch, .TabStop = False}
        PictureBox4 = New PictureBox With {.Name = "PictureBox4", .Location = New Point(570, 40), .Size = New Size(54, 55),
            .BackgroundImage = My.Resources.Resources.guardiacivil, .BackgroundImageLayout = ImageLayout.Stretch, .TabStop = False}
        Panel1.Controls.Add(PictureBoxfgc)
        Panel1.Controls.Add(PictureBox4)
        AddHandler PictureBox4.Click, AddressOf PictureBox4_Click
    End Sub

    ''' <summary>
    ''' One persona element per listed guest, with an element per column; dates as yyyy-MM-dd.
    ''' </summary>
    Private Sub PictureBoxfgc_Click(sender As Object, e As EventArgs) Handles PictureBoxfgc.Click
        Dim tabla As DataTable = TryCast(DataGridViewcligc.DataSource, DataTable)
        If tabla Is Nothing OrElse tabla.Rows.Count = 0 Then
            MsgBox("No hay huéspedes para el fichero. Pulsa actualizar con las fechas del envío")
            Exit Sub
        End If
        FolderBrowserDialogenv.ShowNewFolderButton = True
        If FolderBrowserDialogenv.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' Saved as built, without indentation, so an empty value stays an empty element.
        Dim xml As New XmlDocument With {.PreserveWhitespace = True}
        xml.AppendChild(xml.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        Dim raiz As XmlElement = xml.CreateElement("comunicacion")
        xml.AppendChild(raiz)
        AddElementWithText(xml, raiz, "fechaDesde", DateTimePickeegc.Value.ToString("yyyy-MM-dd"))
        AddElementWithText(xml, raiz, "fechaHasta", DateTimePickerDHasta.Value.ToString("yyyy-MM-dd"))
        For Each fila As DataRow In tabla.Rows
            Dim persona As XmlElement = xml.CreateElement("persona")
            raiz.AppendChild(persona)
            For Each columna As DataColumn In tabla.Columns
                Dim valor As Object = fila(columna)
                AddElementWithText(xml, persona, columna.ColumnName, If(TypeOf valor Is Date, CDate(valor).ToString("yyyy-MM-dd"), Trim(Convert.ToString(valor))))
            Next
        Next
        Dim ruta As String = Path.Combine(FolderBrowserDialogenv.SelectedPath, "HospedajesGC_" & DateTimePickeegc.Value.ToString("yyyyMMdd") & "_" & DateTimePickerDHasta.Value.ToString("yyyyMMdd") & ".xml")
        Try
            xml.Save(ruta)
        Catch ex As Exception
            MsgBox("No se ha podido guardar el fichero" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        MsgBox("Creado el fichero " & ruta & " con " & tabla.Rows.Count & " huéspedes")
    End Sub
End Class
