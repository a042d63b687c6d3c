' Lets the user view and edit per-day restaurant limits stored in the FECHAS table, for a date
' range picked on the form. The load handler queries the range and binds it to the grid. The save
' handler writes each grid row back by its day, then re-runs the same query and formatting to show
' what was stored. Both handlers open their own connection and close it on every exit that follows
' a successful open. The close handler removes this form's button from the main form's button
' panel before disposing the form.
Imports System.Data.SqlClient

Public Class BloqueoRestaurante
    ''' <summary>
    ''' Holds the table the grid was bound to before a reload, so its rows can be emptied before the
    ''' grid is unbound.
    ''' </summary>
    Dim dtLimpia As New DataTable
    ''' <summary>
    ''' Loads the rows whose day falls within the picker range, ends included, sorted by date, and
    ''' formats the grid.
    ''' </summary>
    Private Sub PictureBox5r_Click(sender As Object, e As EventArgs) Handles PictureBox5r.Click
        Dim sentencia As String = ""
        Me.Cursor = Cursors.WaitCursor
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'primero limpiamos el dtgrid
        dtLimpia = CType(DataGridViewverbloqueoWr.DataSource, DataTable)
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewverbloqueoWr.DataSource = Nothing
        'y ahora recuperamos la informacion
        Dim sesentencia As String = "SELECT FORMAT(dia, 'dddd, dd MMMM yyyy', 'es-ES') AS Fecha ,limitrest as limite,semana,dia,LimiteMenus as Menus,LimiteCartas as Cartas FROM SHERCOGESTIONHOTEL.dbo.FECHAS
        where (dia >= @desde and dia <= @hasta)
        order by  CAST(dia as date) "
        ' The column order of this SELECT matters: later code reaches Fecha, limite, semana, dia,
        ' Menus and Cartas by positions 0 to 5.
        Dim comsele As SqlCommand = New SqlCommand(sesentencia, conexion)
        ' Only the date part of the picker value is sent, as a date, dropping the time part.
        comsele.Parameters.AddWithValue("@desde", DateTimePickerwdesder.Value.Date)
        comsele.Parameters.AddWithValue("@hasta", DateTimePickerwhastar.Value.Date)
        Dim adaptadorelimina As SqlDataAdapter = New SqlDataAdapter(comsele)
        Dim selecelimina As DataTable = New DataTable
        Try
            adaptadorelimina.Fill(selecelimina)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LOS LIMITES POR FECHA", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conexion.Close()
            Exit Sub
        End Try
        DataGridViewverbloqueoWr.DataSource = selecelimina
        DataGridViewverbloqueoWr.Columns(0).HeaderText = "Fecha"
        DataGridViewverbloqueoWr.Columns(0).Width = 200
        DataGridViewverbloqueoWr.Columns(1).HeaderText = "Límite"
        DataGridViewverbloqueoWr.Columns(1).Width = 80
        ' semana and dia are hidden but still read by code: semana for the weekend colouring, and
        ' dia as the key of the UPDATE in the save handler.
        DataGridViewverbloqueoWr.Columns(2).Visible = False
        DataGridViewverbloqueoWr.Columns(3).Visible = False
        DataGridViewverbloqueoWr.Columns(4).HeaderText = "Menus"
        DataGridViewverbloqueoWr.Columns(4).Width = 80
        DataGridViewverbloqueoWr.Columns(5).HeaderText = "Cartas"
        DataGridViewverbloqueoWr.Columns(5).Width = 80
        DataGridViewverbloqueoWr.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewverbloqueoWr.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewverbloqueoWr.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        'ahora si hay sabado o domingo lo ponemos en rojo
        For Each row As DataGridViewRow In DataGridViewverbloqueoWr.Rows
            If row.Cells("semana").Value = "6" Or row.Cells("semana").Value = "7" Then
                row.Cells("Fecha").Style.BackColor = Color.IndianRed
            End If
            ' Lets the form repaint while each row is processed.
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Default
        conexion.Close()
    End Sub

    ''' <summary>
    ''' Searches the main form's button panel by caption, so the text compared here must match that
    ''' button's text exactly.
    ''' </summary>
    Private Sub PictureBox4r_Click(sender As Object, e As EventArgs) Handles PictureBox4r.Click
        For Each cts As Windows.Forms.Control In Principal.FlowLayoutBotones.Controls
            If cts.Text = "Bloqueo Restaurante" Then
                cts.Dispose()
            End If
        Next

        MyBase.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves limitrest and LimiteMenus for every grid row. LimiteCartas is shown in the grid but
    ''' never written back.
    ''' </summary>
    Private Sub PictureBox1r_Click(sender As Object, e As EventArgs) Handles PictureBox1r.Click
        Me.Cursor = Cursors.WaitCursor
        Dim linea As Integer = 0
        Dim sentencia As String = ""
        ' Moves focus off the grid so that a cell still being edited commits its value before the
        ' rows are read.
        PictureBox1r.Select()
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        For Each row As DataGridViewRow In DataGridViewverbloqueoWr.Rows
            ' The UPDATE names FECHAS with no database or schema, so it runs against the
            ' connection's default database.
            Dim sesentencia As String = "UPDATE FECHAS SET limitrest = @limite,LimiteMenus = @menus where dia =  @dia"
            Dim comind As SqlCommand = New SqlCommand(sesentencia, conexion)
            ' Both limits are sent as string parameters, and SQL Server converts them to the
            ' column types.
            comind.Parameters.AddWithValue("@limite", "" & row.Cells("limite").Value)
            comind.Parameters.AddWithValue("@menus", "" & row.Cells("Menus").Value)
            ' A Date cell sends only its date part. Any other value sends its first 10 characters,
            ' which works only when the text begins with a 10-character date.
            comind.Parameters.AddWithValue("@dia", If(TypeOf row.Cells("dia").Value Is Date, CObj(CDate(row.Cells("dia").Value).Date), Mid(row.Cells("dia").Value, 1, 10)))
            Dim adaptador As SqlDataAdapter = New SqlDataAdapter(comind)
            Dim actualizar As DataTable = New DataTable
            Try
                ' Fill is used just to execute the UPDATE, so the table stays empty. Rows are not
                ' wrapped in a transaction: if one row fails, the rows before it remain updated.
                adaptador.Fill(actualizar)
            Catch ex As Exception
                MsgBox("NO SE HA PODIDO ACTUALIZAR EL LIMITE POR DIA", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conexion.Close()
                Exit Sub
            End Try
            Application.DoEvents()
        Next
        'ahora recuperanmos los datos actualizados
        Dim sesentencia1 As String = "SELECT FORMAT(dia, 'dddd, dd MMMM yyyy', 'es-ES') AS Fecha ,limitrest as limite,semana,dia,LimiteMenus as Menus,LimiteCartas as Cartas FROM SHERCOGESTIONHOTEL.dbo.FECHAS
        where (dia >= @desde and dia <= @hasta)
        order by  CAST(dia as date) "
        Dim comsele As SqlCommand = New SqlCommand(sesentencia1, conexion)
        comsele.Parameters.AddWithValue("@desde", DateTimePickerwdesder.Value.Date)
        comsele.Parameters.AddWithValue("@hasta", DateTimePickerwhastar.Value.Date)
        Dim adaptadorelimina As SqlDataAdapter = New SqlDataAdapter(comsele)
        Dim selecelimina As DataTable = New DataTable
        Try
            adaptadorelimina.Fill(selecelimina)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LOS LIMITES POR FECHA", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conexion.Close()
            Exit Sub
        End Try
        ' Binding a new table replaces the old one, so no clearing step is needed here, unlike in
        ' the load handler.
        DataGridViewverbloqueoWr.DataSource = selecelimina
        DataGridViewverbloqueoWr.Columns(0).HeaderText = "Fecha"
        DataGridViewverbloqueoWr.Columns(0).Width = 200
        DataGridViewverbloqueoWr.Columns(1).HeaderText = "Límite"
        DataGridViewverbloqueoWr.Columns(1).Width = 80
        DataGridViewverbloqueoWr.Columns(2).Visible = False
        DataGridViewverbloqueoWr.Columns(3).Visible = False
        DataGridViewverbloqueoWr.Columns(4).HeaderText = "Menus"
        DataGridViewverbloqueoWr.Columns(4).Width = 80
        DataGridViewverbloqueoWr.Columns(5).HeaderText = "Cartas"
        DataGridViewverbloqueoWr.Columns(5).Width = 80
        DataGridViewverbloqueoWr.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewverbloqueoWr.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewverbloqueoWr.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        'ahora si hay sabado o domingo lo ponemos en rojo
        For Each row As DataGridViewRow In DataGridViewverbloqueoWr.Rows
            If row.Cells("semana").Value = "6" Or row.Cells("semana").Value = "7" Then
                row.Cells("Fecha").Style.BackColor = Color.IndianRed
            End If
            Application.DoEvents()
        Next
        conexion.Close()
        Me.Cursor = Cursors.Default
        ' Reached only when every row update and the reload have succeeded.
        MsgBox("Actualizado con éxito", MsgBoxStyle.OkOnly)
    End Sub
End Class
