''' <summary>
''' Reservas › Grafico de ocupación por meses: for each month of a year, the room nights on sale
''' (FECHASCONPRECIO rows) and booked (DETALLERESERVAS rows), the occupancy in % and a bar drawn
''' with blocks (the Chart control is not available under Mono).
''' </summary>
Public Class VerDisponibilidad
    Inherits PantallaConsulta

    Public Sub New()
        Name = "VerDisponibilidad"
        Text = "Grafico de ocupación por meses"
        UnaSolaFecha("Año", "yyyy")
        DateTimePickerdesde.ShowUpDown = True
        PictureBoxaccion.BackgroundImage = My.Resources.BTNLARGOverdisp
        PictureBoxaccion.Width = 157
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        Dim DT = Consulta("SELECT f.mes,f.habitaciones,isnull(o.ocupadas,0) as ocupadas
        FROM (SELECT month(FPFECHA) as mes,count(FPID) as habitaciones FROM SHERCOGESTIONHOTEL.dbo.FECHASCONPRECIO
            where year(FPFECHA) = @anio group by month(FPFECHA)) f
        left join (SELECT month(DRESFECHA) as mes,count(DRESID) as ocupadas FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
            where year(DRESFECHA) = @anio group by month(DRESFECHA)) o on o.mes = f.mes
        order by f.mes", "No se ha podido obtener la ocupación", "@anio", DateTimePickerdesde.Value.Year)
        If DT Is Nothing Then Exit Sub
        DT.Columns.Add("nombremes", GetType(String)).SetOrdinal(0)
        DT.Columns.Add("porcentaje", GetType(Decimal))
        DT.Columns.Add("grafico", GetType(String))
        For Each fila As DataRow In DT.Rows
            fila("nombremes") = MonthName(fila("mes"))
            fila("porcentaje") = Math.Round(100 * fila("ocupadas") / fila("habitaciones"), 1)
            fila("grafico") = StrDup(CInt(fila("porcentaje") / 2), "█")
        Next
        MuestraTabla(DataGridViewdatos, DT, "Mes", "", "Habitaciones", "Ocupadas", "% ocupación", "Gráfico")
        DataGridViewdatos.Columns("mes").Visible = False
        DataGridViewdatos.Columns("grafico").DefaultCellStyle.ForeColor = Color.SteelBlue
        DataGridViewdatos.Columns("grafico").Width = 400
    End Sub
End Class
