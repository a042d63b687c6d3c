''' <summary>
''' Reservas › Salones › Cuadrante salones: a month grid with one row per salon in use (SALUSO 0) and
''' one column per day, as in the other cuadrantes. A cell shows the hours and the person in charge
''' of that day's live booking (DETALLESALONES, DSALESTADO 0); weekend headers are salmon.
''' </summary>
Public Class CuadranteSalones
    Inherits PantallaConsulta

    Public Sub New()
        Name = "CuadranteSalones"
        Text = "Cuadrante salones"
        UnaSolaFecha("Mes", "MMMM yyyy")
        PictureBoxaccion.BackgroundImage = My.Resources.BTNNEGROmostrar
        DataGridViewdatos.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewdatos.EnableHeadersVisualStyles = False
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        Dim anio As Integer = DateTimePickerdesde.Value.Year
        Dim mes As Integer = DateTimePickerdesde.Value.Month
        Dim ultimodia As Integer = Date.DaysInMonth(anio, mes)
        ' For a 3 day month campos is "[1],[2],[3]" and numcolumnas ",[1] as Dia1,[2] as Dia2,[3] as Dia3".
        Dim campos As String = ""
        Dim numcolumnas As String = ""
        For i As Integer = 1 To ultimodia
            campos = campos & If(i = 1, "", ",") & "[" & i & "]"
            numcolumnas = numcolumnas & ",[" & i & "] as Dia" & i
        Next
        Dim DT = Consulta("SELECT SALNOMBRE" & numcolumnas & "
        FROM (SELECT SALNOMBRE,day(DSALFECHA) as dia,
            isnull(DSALHORAENT,'') + '-' + isnull(DSALHORASAL,'') + ' ' + isnull(DSALRESPONSABLE,'') as reserva
            FROM SHERCOGESTIONHOTEL.dbo.SALONES
            left join SHERCOGESTIONHOTEL.dbo.DETALLESALONES on DSALIDSALON = SALID and DSALESTADO = 0
            and year(DSALFECHA) = @anio and month(DSALFECHA) = @mes
            where SALUSO = 0) AS Origen
        PIVOT (max(reserva) FOR dia IN (" & campos & ")) AS Pivotdia
        order by SALNOMBRE", "No se ha obtener el cuadrante", "@anio", anio, "@mes", mes)
        If DT Is Nothing Then Exit Sub
        MuestraTabla(DataGridViewdatos, DT, "Salón")
        DataGridViewdatos.Columns(0).Frozen = True
        For i As Integer = 1 To ultimodia
            DataGridViewdatos.Columns(i).HeaderText = i
        Next
        Dim finde = Consulta("SELECT dia FROM SHERCOGESTIONHOTEL.dbo.FECHAS where year(dia) = @anio and MONTH(dia) = @mes and semana in (6,7)",
                             "No se ha obtener las fechas", "@anio", anio, "@mes", mes)
        If finde Is Nothing Then Exit Sub
        For Each fila As DataRow In finde.Rows
            DataGridViewdatos.Columns("Dia" & CDate(fila("dia")).Day).HeaderCell.Style.BackColor = Color.LightSalmon
        Next
    End Sub
End Class
