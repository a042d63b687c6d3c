''' <summary>
''' desarollo › fechas: creates the calendar days (FECHAS) of a date range and, for every day of the
''' range that has no price rows yet, one FECHASCONPRECIO row per room, written by
''' ConfigHabitaciones.GrabaFechasConPrecio as for a new room. Without these rows no day can be
''' booked.
''' </summary>
Public Class Creafechas
    Inherits PantallaConsulta

    Public Sub New()
        Name = "Creafechas"
        Text = "Fechas"
        PictureBoxaccion.BackgroundImage = My.Resources.BTNNEGROGuarda
    End Sub

    ''' <summary>
    ''' Shows the last calendar day and proposes the year that follows it.
    ''' </summary>
    Private Sub Creafechas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DT = Consulta("SELECT max(dia) as ultimo FROM SHERCOGESTIONHOTEL.dbo.FECHAS", "No se ha podido recuperar las fechas")
        If DT Is Nothing OrElse IsDBNull(DT.Rows(0)("ultimo")) Then Exit Sub
        Dim ultimo As Date = DT.Rows(0)("ultimo")
        LabelInfo.Text = "Último día creado: " & ultimo.ToString("dd/MM/yyyy")
        DateTimePickerdesde.Value = ultimo.AddDays(1)
        DateTimePickerhasta.Value = ultimo.AddYears(1)
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        If Not RangoValido() Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' semana numbers the week from Monday = 1, so 6 and 7 are the weekend (BloqueoRestaurante,
        ' the cuadrantes). Days that already exist are left as they are.
        Dim dia As Date = DateTimePickerdesde.Value.Date
        Do While dia <= DateTimePickerhasta.Value.Date
            If Consulta("insert into SHERCOGESTIONHOTEL.dbo.FECHAS (dia,semana) select @dia,@semana
            where not exists (select dia from SHERCOGESTIONHOTEL.dbo.FECHAS where dia = @dia)",
                        "No se ha podido crear el día " & dia.ToString("dd/MM/yyyy"),
                        "@dia", dia.ToString("dd/MM/yyyy"), "@semana", Weekday(dia, FirstDayOfWeek.Monday)) Is Nothing Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            dia = dia.AddDays(1)
        Loop

        Dim dias = Consulta("SELECT dia FROM SHERCOGESTIONHOTEL.dbo.FECHAS where dia >= @desde and dia <= @hasta
        and not exists (select FPID from SHERCOGESTIONHOTEL.dbo.FECHASCONPRECIO where FPFECHA = dia) order by dia",
                            "No se ha podido recuperar las fechas", "@desde", Desde(), "@hasta", Hasta())
        Dim habitaciones = Consulta("SELECT HANUMEROHAB,HAPRECIO,HATIPOHABITACION,HAIDCAMA FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES order by HANUMEROHAB",
                                    "No se ha podido recuperar las habitaciones")
        If dias Is Nothing Or habitaciones Is Nothing Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        Try
            ConfigHabitaciones.GrabaFechasConPrecio(dias, habitaciones, New SqlClient.SqlConnection(CadenaConexionPrivaviaH))
        Catch ex As Exception
            MsgBox("No se ha podido poner el precio de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Dim DT = Consulta("SELECT dia,semana,(select count(FPID) from SHERCOGESTIONHOTEL.dbo.FECHASCONPRECIO where FPFECHA = dia) as habitaciones
        FROM SHERCOGESTIONHOTEL.dbo.FECHAS where dia >= @desde and dia <= @hasta order by dia",
                          "No se ha podido recuperar las fechas", "@desde", Desde(), "@hasta", Hasta())
        If DT IsNot Nothing Then MuestraTabla(DataGridViewdatos, DT, "Fecha", "Día de la semana", "Habitaciones con precio")
        Cursor = Cursors.Default
        MsgBox("Fechas creadas con exito")
    End Sub
End Class
