''' <summary>
''' Control Facturas restricted to the corrective invoices (the R rows): the same filters, detail,
''' reprint and Excel export. The buttons that act on an ordinary invoice are hidden.
''' </summary>
Public Class Controlfacturasrectificativas
    Inherits ControlFacturas

    Public Sub New()
        Name = "Controlfacturasrectificativas"
        Text = "Control Facturas Rectificativas"
        Label9.Text = Text
        PictureBoxgenfacref.Visible = False
        PictureBoxCD.Visible = False
        PictureBox5.Visible = False
    End Sub

    ''' <summary>
    ''' Every search binds a new table; only its corrective invoices are shown, before the rows are
    ''' coloured.
    ''' </summary>
    Private Sub DataGridViconfac_DataSourceChanged(sender As Object, e As EventArgs) Handles DataGridViconfac.DataSourceChanged
        Dim tabla As DataTable = TryCast(DataGridViconfac.DataSource, DataTable)
        If tabla IsNot Nothing Then tabla.DefaultView.RowFilter = "[Nº Factura] LIKE 'R%'"
    End Sub
End Class
