Imports System.Data.SqlClient
''' <summary>
''' The room types booked so far in the reservation being made in Nueva reserva (nridreserva):
''' rooms and nights of each type and bed.
''' </summary>
Public Class ReservarPorTipoHab

    Private Sub ReservarPorTipoHab_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Labelresid keeps its existing text unless nridreserva has a value, and the click handler
        ' treats "0" as no reservation in progress.
        If Not String.IsNullOrEmpty(nridreserva) Then Labelresid.Text = nridreserva
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If Labelresid.Text = "0" Then
            MsgBox("No hay ninguna reserva en curso en Nueva reserva", vbCritical)
            Exit Sub
        End If

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' Groups the detail rows of the reservation by room type and bed, counting distinct
        ' DRES2SUBRES values as rooms and all rows as nights; for example, two DRES2SUBRES values
        ' with three rows each give 2 rooms and 6 nights.
        Dim cmd As New SqlCommand("SELECT CHNOMBRE,TCNOMBRECAMA,COUNT(DISTINCT DRES2SUBRES) AS habitaciones,COUNT(*) AS noches
        FROM DETALLERESERVAS
        inner join TIPOHABITACION on CHID = DRESTIPOHAB
        inner join TIPOCAMA on TCID = DRESTIPOCAMA
        WHERE DRESIDRESERVA = @reserva
        GROUP BY CHNOMBRE,TCNOMBRECAMA ORDER BY CHNOMBRE", conexion)
        cmd.Parameters.AddWithValue("@reserva", Labelresid.Text)
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipos de habitación de la reserva" & vbLf & ex.Message, vbCritical)
            ' On a failed query the grid keeps whatever it showed before, while Finally still
            ' closes the connection.
            Exit Sub
        Finally
            conexion.Close()
        End Try
        DataGridViewconhab.DataSource = dt
        ' These lookups depend on the column names and aliases in the SELECT, so renaming one
        ' there breaks the matching header line.
        DataGridViewconhab.Columns("CHNOMBRE").HeaderText = "Tipo"
        DataGridViewconhab.Columns("TCNOMBRECAMA").HeaderText = "Cama"
        DataGridViewconhab.Columns("habitaciones").HeaderText = "Hab."
        DataGridViewconhab.Columns("noches").HeaderText = "Noches"
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Removes the button in Principal whose text equals this form's caption before the form
        ' itself is disposed.
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = Me.Text Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()
    End Sub
End Class
