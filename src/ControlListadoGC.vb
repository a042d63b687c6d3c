''' <summary>
''' Check of the data owed to the police: of the guests ListadoHospedadosDia lists for a date range,
''' those whose document, birth date or country is missing, with the same Excel export.
''' </summary>
Public Class ControlListadoGC
    Inherits ListadoHospedadosDia

    Public Sub New()
        Name = "ControlListadoGC"
        Text = "Listado Guardia civil"
        Label24.Text = Text
        Label1.Text = "Huespedes con datos pendientes"
    End Sub

    ''' <summary>
    ''' Every search binds a new table; the guests with complete data leave it before it is counted.
    ''' </summary>
    Private Sub DataGridViewcligc_DataSourceChanged(sender As Object, e As EventArgs) Handles DataGridViewcligc.DataSourceChanged
        Dim tabla As DataTable = TryCast(DataGridViewcligc.DataSource, DataTable)
        If tabla Is Nothing Then Exit Sub
        For Each fila As DataRow In tabla.Select("NOT (TipoDoc IS NULL OR ISNULL(TRIM(DOC),'') = '' OR FechaNac IS NULL OR ISNULL(TRIM(Pais),'') = '')")
            tabla.Rows.Remove(fila)
        Next
    End Sub
End Class
