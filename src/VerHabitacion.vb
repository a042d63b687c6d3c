Imports System.Data.SqlClient

' Ventana de detalle de una habitación: la abren los planos de habitaciones después de guardar
' el número pulsado en VerHabitaNum.
Public Class VerHabitacion

    ''' <summary>
    ''' Load runs once per instance. The closing handler disposes the form, so each ShowDialog from
    ''' a floor plan on the default instance gets a new form that queries the current VerHabitaNum.
    ''' </summary>
    Private Sub VerHabitacion_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The number is shown before the query, so it stays visible even when the lookup fails or
        ' finds nothing.
        Labelvhnumero.Text = VerHabitaNum

        Dim Conexionmostrar As New SqlConnection(CadenaConexionPrivaviaH)
        Dim cmd As New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,
            HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            where HANUMEROHAB = @habitacion", Conexionmostrar)
        ' Binding the number as a parameter keeps it out of the SQL text, and a Nothing value
        ' becomes an empty string so the parameter always carries a value.
        cmd.Parameters.AddWithValue("@habitacion", If(VerHabitaNum, ""))
        ' Fill abre la conexión y la vuelve a cerrar.
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable()
        Try
            ' The inner joins drop any room whose bed, type, heating or state id has no match in
            ' its lookup table, so such a room reads as not found.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido mostrar la habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' An empty result only shows a notice. The grid is still bound because Fill builds the
        ' columns from the query even with no rows, so the header code below still finds every
        ' column.
        If dt.Rows.Count = 0 Then
            MsgBox("No se ha encontrado la habitación " & VerHabitaNum, MsgBoxStyle.Information)
        End If

        DataGridViewvhhabita.DataSource = dt
        ' These are lookup ids and image fields. Each name must match the SELECT list, or Columns
        ' returns Nothing and the assignment throws.
        For Each columna As String In {"HAID", "HATIPOHABITACION", "HATIPOESTACIA", "HAIDCALEFACCION", "HAESTADO", "HAIMAGEN1", "HAIMAGEN2", "HAIMAGEN3", "HAIDCAMA"}
            DataGridViewvhhabita.Columns(columna).Visible = False
        Next
        DataGridViewvhhabita.Columns("HANUMEROHAB").HeaderText = "Nº"
        DataGridViewvhhabita.Columns("HANOMBRE").HeaderText = "Nombre"
        DataGridViewvhhabita.Columns("HAHABIZQ").HeaderText = "HabIzq"
        DataGridViewvhhabita.Columns("HAHABDCHA").HeaderText = "HabDch"
        DataGridViewvhhabita.Columns("HAHABENFRENTE").HeaderText = "Habenf"
        DataGridViewvhhabita.Columns("HAPRECIO").HeaderText = "Precio"
        DataGridViewvhhabita.Columns("HABANO").HeaderText = "Baño"
        DataGridViewvhhabita.Columns("HALAVABO").HeaderText = "Lavabo"
        DataGridViewvhhabita.Columns("HADUCHA").HeaderText = "Ducha"
        DataGridViewvhhabita.Columns("HAWC").HeaderText = "WC"
        DataGridViewvhhabita.Columns("HAREFORMADO").HeaderText = "Reformada"
        DataGridViewvhhabita.Columns("HACAPACIDAD").HeaderText = "PAX"
        DataGridViewvhhabita.Columns("HAANCHOCAMA").HeaderText = "Ancho cama"
        DataGridViewvhhabita.Columns("HAVISTACRUZ").HeaderText = "Cruz"
        DataGridViewvhhabita.Columns("HASISUPLETORIA").HeaderText = "Sup"
        DataGridViewvhhabita.Columns("HASILLARUEDAS").HeaderText = "Silla"
        DataGridViewvhhabita.Columns("HAPLANTA").HeaderText = "Planta"
        DataGridViewvhhabita.Columns("TCNOMBRECAMA").HeaderText = "Cama"
        DataGridViewvhhabita.Columns("CHNOMBRE").HeaderText = "Tipo"
        DataGridViewvhhabita.Columns("CFNOMBRE").HeaderText = "Calefacción"
        DataGridViewvhhabita.Columns("TEHESTADO").HeaderText = "Estado"
    End Sub

    Private Sub VerHabitacion_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
