Imports System.Data.SqlClient
''' <summary>
''' Maintenance tasks (Control › Mantenimiento): a task is opened for a room or a salon in
''' MANTENIMIENTO, may block the room (HABITACIONES.HABLOQUEADA), and is followed up in
''' MANTENIMIENTOSEG until it is resolved. MAESTADO: 0 nueva/pendiente, 1 en proceso, 2 resuelta.
''' </summary>
Public Class ControlBloqueadas

    ''' <summary>
    ''' Loads the estancia kinds and the employees once, closes the connection, then binds the two
    ''' combo boxes with no selection and placeholder text. The five action words are fixed and are
    ''' not read from the database.
    ''' </summary>
    Private Sub ControlBloqueadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        Dim dtest As New DataTable
        Dim dtemp As New DataTable
        Try
            Dim da As New SqlDataAdapter(New SqlCommand("SELECT TEID,TENOMBRE FROM TIPOESTANCIA ORDER BY TEID", conexion))
            da.Fill(dtest)
            da = New SqlDataAdapter(New SqlCommand("SELECT EMID,EMNOMBRE FROM EMPLEADOS ORDER BY EMNOMBRE", conexion))
            da.Fill(dtemp)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las estancias y los empleados" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            ' The connection is closed in Finally on both paths, so when loading fails the combo
            ' boxes are left unbound.
            conexion.Close()
        End Try

        ComboBoxmest.DisplayMember = "TENOMBRE"
        ComboBoxmest.ValueMember = "TEID"
        ' Binding the DataSource selects the first row, so it can fire
        ' ComboBoxmest_SelectedIndexChanged and load that estancia's rooms. Setting SelectedIndex
        ' to -1 on the next line fires it again, and that call clears them.
        ComboBoxmest.DataSource = dtest
        ComboBoxmest.SelectedIndex = -1
        ' The placeholder text only shows while SelectedIndex is -1. The save checks the index,
        ' not this text.
        ComboBoxmest.Text = "Selecciona estancia"
        ComboBoxmasig.DisplayMember = "EMNOMBRE"
        ComboBoxmasig.ValueMember = "EMID"
        ComboBoxmasig.DataSource = dtemp
        ComboBoxmasig.SelectedIndex = -1
        ComboBoxmasig.Text = "Selecciona asignado"
        ComboBoxmacc.Items.AddRange({"Reparar", "Revisar", "Sustituir", "Limpiar", "Pintar"})
    End Sub

    ''' <summary>
    ''' The rooms (or salons) of the chosen kind of estancia.
    ''' </summary>
    Private Sub ComboBoxmest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxmest.SelectedIndexChanged
        ' The old room list is dropped first, so clearing the estancia never leaves rooms from the
        ' previous choice behind.
        ComboBoxmhab.DataSource = Nothing
        If ComboBoxmest.SelectedIndex < 0 Then Exit Sub

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        Dim cmd As New SqlCommand("SELECT HANUMEROHAB FROM HABITACIONES WHERE HATIPOESTACIA = @estancia ORDER BY HANUMEROHAB", conexion)
        ' SelectedValue is the TEID, because ValueMember was set to TEID on Load.
        cmd.Parameters.AddWithValue("@estancia", ComboBoxmest.SelectedValue)
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las habitaciones" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try
        ComboBoxmhab.DisplayMember = "HANUMEROHAB"
        ' Display and value are both the room number. The save reads ComboBoxmhab.Text, which is
        ' stored as MAHABITACION.
        ComboBoxmhab.ValueMember = "HANUMEROHAB"
        ComboBoxmhab.DataSource = dt
        ComboBoxmhab.SelectedIndex = -1
        ComboBoxmhab.Text = "Selec Habitación"
    End Sub

    ''' <summary>
    ''' Lists the tasks in the states ticked, opened between the two dates unless the dates are
    ''' ignored.
    ''' </summary>
    Private Sub Buttonmact_Click(sender As Object, e As EventArgs) Handles Buttonmact.Click
        ' Each ticked box adds one equality test. Nothing ticked stops here, and this also happens
        ' when the handler is reused to refresh after a save.
        Dim estados As New List(Of String)
        If CheckBoxmnuev.Checked Then estados.Add("MAESTADO = 0")
        If CheckBoxmproc.Checked Then estados.Add("MAESTADO = 1")
        If CheckBoxmres.Checked Then estados.Add("MAESTADO = 2")
        If estados.Count = 0 Then
            MsgBox("Marca qué tareas quieres ver", vbCritical)
            Exit Sub
        End If
        ' Ticking Nueva and Resuelta gives "(MAESTADO = 0 or MAESTADO = 2)". The parentheses make
        ' the date clause below apply to every state, not just the last one.
        Dim condicion As String = "(" & String.Join(" or ", estados) & ")"
        ' A ticked CheckBoxmFechas means the dates are ignored, so the date range is added only
        ' when it is not ticked.
        If Not CheckBoxmFechas.Checked Then
            ' Casting MAFECHA to DATE drops the time, so both ends are inclusive whole days.
            ' Setting start and end to the same day lists every task opened that day.
            condicion &= " and CAST(MAFECHA AS DATE) >= @fechaini and CAST(MAFECHA AS DATE) <= @fechafin"
        End If

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' The LEFT JOINs keep tasks with no assigned employee or no matching estancia, and those
        ' names show as empty. EMPLEADOS is joined twice: S1 is the assignee and S2 is the
        ' creator. Any state other than 0 or 1 is shown as 'Resuelta'. The newest tasks come
        ' first.
        Dim cmd As New SqlCommand("SELECT MAID,MAFECHA,TENOMBRE,MAHABITACION,MAACCION,MADETALLE,S1.EMNOMBRE AS ASIGNADO,
        CASE MAESTADO WHEN 0 THEN 'Nueva' WHEN 1 THEN 'En proceso' ELSE 'Resuelta' END AS ESTADO,
        CASE MABLOQUEA WHEN 1 THEN 'S' ELSE 'N' END AS BLOQUEA,MAFECHARESUELTA,S2.EMNOMBRE AS CREADA,MAIMAGEN
        FROM MANTENIMIENTO
        LEFT JOIN TIPOESTANCIA ON TEID = MAESTANCIA
        LEFT JOIN EMPLEADOS S1 ON S1.EMID = MAASIGNADO
        LEFT JOIN EMPLEADOS S2 ON S2.EMID = MAEMPLEADO
        WHERE " & condicion & " ORDER BY MAID DESC", conexion)
        ' The first ten characters of the picker value's text drop the time part. Both parameters
        ' are always added, and the query simply leaves them unused when the dates are ignored.
        cmd.Parameters.AddWithValue("@fechaini", Mid(DateTimePickermini.Value, 1, 10))
        cmd.Parameters.AddWithValue("@fechafin", Mid(DateTimePickermfin.Value, 1, 10))
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las tareas" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try

        DataGridViewmtar.DataSource = dt
        ' The header renames index the columns by the names and aliases in the SELECT above, so
        ' renaming an alias there means changing it here too.
        DataGridViewmtar.Columns("MAID").HeaderText = "Nº"
        DataGridViewmtar.Columns("MAFECHA").HeaderText = "Fecha"
        DataGridViewmtar.Columns("TENOMBRE").HeaderText = "Estancia"
        DataGridViewmtar.Columns("MAHABITACION").HeaderText = "Hab."
        DataGridViewmtar.Columns("MAACCION").HeaderText = "Acción"
        DataGridViewmtar.Columns("MADETALLE").HeaderText = "Detalle"
        DataGridViewmtar.Columns("ASIGNADO").HeaderText = "Asignado a"
        DataGridViewmtar.Columns("ESTADO").HeaderText = "Estado"
        DataGridViewmtar.Columns("BLOQUEA").HeaderText = "Bloquea"
        DataGridViewmtar.Columns("MAFECHARESUELTA").HeaderText = "Resuelta"
        DataGridViewmtar.Columns("CREADA").HeaderText = "Creada por"
        DataGridViewmtar.Columns("MAIMAGEN").HeaderText = "Imagen"
        ' The count shown is the number of rows returned, after the state and date filters.
        labelamcant.Text = dt.Rows.Count
    End Sub

    ''' <summary>
    ''' Picks the task and shows its follow-ups.
    ''' </summary>
    Private Sub DataGridViewmtar_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewmtar.RowHeaderMouseClick
        ' Labelagid holds the picked task's MAID as text. CargaSeguimiento and the follow-up save
        ' both read it, and the save treats "0" as no task picked.
        Labelagid.Text = Convert.ToString(DataGridViewmtar.Rows(e.RowIndex).Cells("MAID").Value)
        TabControlag.SelectedTab = TabPage1
        CargaSeguimiento()
    End Sub

    Private Sub CargaSeguimiento()
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        ' Follow-ups are listed in MSID order, which is the order they were inserted.
        Dim cmd As New SqlCommand("SELECT MSFECHA,EMNOMBRE,MSTEXTO,MSIMAGEN FROM MANTENIMIENTOSEG
        LEFT JOIN EMPLEADOS ON EMID = MSEMPLEADO WHERE MSIDTAREA = @tarea ORDER BY MSID", conexion)
        cmd.Parameters.AddWithValue("@tarea", Labelagid.Text)
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar el seguimiento de la tarea" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try
        DataGridViewmdtar.DataSource = dt
        DataGridViewmdtar.Columns("MSFECHA").HeaderText = "Fecha"
        DataGridViewmdtar.Columns("EMNOMBRE").HeaderText = "Usuario"
        DataGridViewmdtar.Columns("MSTEXTO").HeaderText = "Seguimiento"
        DataGridViewmdtar.Columns("MSIMAGEN").HeaderText = "Imagen"
    End Sub

    ''' <summary>
    ''' Sets the image for a new task. ButtonIMG2 below does the same for a follow-up.
    ''' </summary>
    Private Sub Buttoncgimg_Click(sender As Object, e As EventArgs) Handles Buttoncgimg.Click
        CargaImagen(Labelagimagen, PictureBoxmimg1)
    End Sub

    Private Sub ButtonIMG2_Click(sender As Object, e As EventArgs) Handles ButtonIMG2.Click
        CargaImagen(LabelIMG2, PictureBoxIMG2)
    End Sub

    ''' <summary>
    ''' The image is kept as its file path, as the rooms keep theirs (HAIMAGEN1..3).
    ''' </summary>
    Private Sub CargaImagen(etiqueta As Label, imagen As PictureBox)
        Dim dialogo As New OpenFileDialog
        dialogo.Filter = "Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The label carries the chosen path to the save, which stores it. The label text "Sin
        ' imagen" is stored as an empty string instead.
        etiqueta.Text = dialogo.FileName
        imagen.BackgroundImage = Image.FromFile(dialogo.FileName)
    End Sub

    ''' <summary>
    ''' Saves a new task and, when asked, blocks its room.
    ''' </summary>
    Private Sub PictureBoxmguar_Click(sender As Object, e As EventArgs) Handles PictureBoxmguar.Click
        ' Estancia, action and detail are required. The room is optional unless the room is to be
        ' blocked.
        If ComboBoxmest.SelectedIndex < 0 Then
            MsgBox("No se ha seleccionado la estancia", vbCritical)
            Exit Sub
        End If
        ' The action may be one of the five listed words or other text in the box. Blank text and
        ' the placeholder are both rejected.
        If ComboBoxmacc.Text.Trim = "" Or ComboBoxmacc.Text = "Selecciona acción" Then
            MsgBox("No se ha puesto la acción", vbCritical)
            Exit Sub
        End If
        If TextBoxmdetalle.Text.Trim = "" Then
            MsgBox("No se ha puesto el detalle de la tarea", vbCritical)
            Exit Sub
        End If
        ' With no room picked, the task is stored against the estancia alone, with an empty
        ' MAHABITACION.
        Dim habitacion As String = If(ComboBoxmhab.SelectedIndex < 0, "", ComboBoxmhab.Text)
        If CheckBoxmbloq.Checked And habitacion = "" Then
            MsgBox("Para bloquear hay que seleccionar la habitación", vbCritical)
            Exit Sub
        End If

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' A new task always starts in state 0 (Nueva), and MAFECHARESUELTA is left unset until a
        ' resolving follow-up.
        Dim cmd As New SqlCommand("INSERT INTO MANTENIMIENTO (MAFECHA,MAEMPLEADO,MAESTANCIA,MAHABITACION,MAASIGNADO,MAACCION,MADETALLE,MAIMAGEN,MABLOQUEA,MAESTADO)
        VALUES (@fecha,@empleado,@estancia,@habitacion,@asignado,@accion,@detalle,@imagen,@bloquea,0)", conexion)
        ' The date is sent as the current time's text.
        cmd.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
        cmd.Parameters.AddWithValue("@empleado", UsuarioActivo)
        cmd.Parameters.AddWithValue("@estancia", ComboBoxmest.SelectedValue)
        cmd.Parameters.AddWithValue("@habitacion", habitacion)
        ' With no assignee picked, MAASIGNADO is stored as NULL.
        cmd.Parameters.AddWithValue("@asignado", If(ComboBoxmasig.SelectedIndex < 0, DBNull.Value, ComboBoxmasig.SelectedValue))
        cmd.Parameters.AddWithValue("@accion", ComboBoxmacc.Text.Trim)
        cmd.Parameters.AddWithValue("@detalle", TextBoxmdetalle.Text.Trim)
        cmd.Parameters.AddWithValue("@imagen", If(Labelagimagen.Text = "Sin imagen", "", Labelagimagen.Text))
        cmd.Parameters.AddWithValue("@bloquea", If(CheckBoxmbloq.Checked, 1, 0))
        Try
            Dim da As New SqlDataAdapter(cmd)
            ' Fill is used to run the INSERT. No rows come back into the table.
            da.Fill(New DataTable)
            ' The room is blocked only after the insert succeeds, on the same open connection.
            ' BloqueaHabitacion relies on the caller for that connection, which is closed in
            ' Finally.
            If CheckBoxmbloq.Checked Then BloqueaHabitacion(conexion, habitacion, 1)
        Catch ex As Exception
            MsgBox("No se ha podido guardar la tarea" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try

        ' The estancia, room, action and assignee stay selected, so several tasks for the same
        ' place can be entered one after another.
        TextBoxmdetalle.Text = ""
        CheckBoxmbloq.Checked = False
        Labelagimagen.Text = "Sin imagen"
        PictureBoxmimg1.BackgroundImage = Nothing
        ' Refreshes the list with the current filters, so the new task shows only if state Nueva
        ' is ticked and today falls inside the dates.
        Buttonmact_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a follow-up to the picked task: it goes to "en proceso", or "resuelta" when ticked, and
    ''' the room is unblocked when asked.
    ''' </summary>
    Private Sub PictureBoxmguar2_Click(sender As Object, e As EventArgs) Handles PictureBoxmguar2.Click
        If Labelagid.Text = "0" Then
            MsgBox("No se ha seleccionado ninguna tarea", vbCritical)
            Exit Sub
        End If
        ' Only the follow-up text is required; the image is optional.
        If TextBoxmacc.Text.Trim = "" Then
            MsgBox("No se ha escrito el seguimiento de la tarea", vbCritical)
            Exit Sub
        End If

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("INSERT INTO MANTENIMIENTOSEG (MSIDTAREA,MSFECHA,MSEMPLEADO,MSTEXTO,MSIMAGEN)
        VALUES (@tarea,@fecha,@empleado,@texto,@imagen)", conexion)
        cmd.Parameters.AddWithValue("@tarea", Labelagid.Text)
        cmd.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
        cmd.Parameters.AddWithValue("@empleado", UsuarioActivo)
        cmd.Parameters.AddWithValue("@texto", TextBoxmacc.Text.Trim)
        cmd.Parameters.AddWithValue("@imagen", If(LabelIMG2.Text = "Sin imagen", "", LabelIMG2.Text))
        Dim cmdestado As New SqlCommand("UPDATE MANTENIMIENTO SET MAESTADO = @estado, MAFECHARESUELTA = @resuelta WHERE MAID = @tarea", conexion)
        ' Each follow-up rewrites the task's state. Ticking resuelta gives 2 with the current
        ' time. Otherwise it gives 1 and MAFECHARESUELTA is set to NULL, so a plain follow-up on a
        ' resolved task reopens it as "En proceso".
        cmdestado.Parameters.AddWithValue("@estado", If(CheckBoxmresuelta.Checked, 2, 1))
        cmdestado.Parameters.AddWithValue("@resuelta", If(CheckBoxmresuelta.Checked, CStr(DateTime.Now), DBNull.Value))
        cmdestado.Parameters.AddWithValue("@tarea", Labelagid.Text)
        ' The follow-up form has no room selector, so the room to unblock is read from the task's
        ' own row.
        Dim cmdhab As New SqlCommand("SELECT MAHABITACION FROM MANTENIMIENTO WHERE MAID = @tarea", conexion)
        cmdhab.Parameters.AddWithValue("@tarea", Labelagid.Text)
        Try
            Dim da As New SqlDataAdapter(cmd)
            ' The steps run in order: follow-up insert, then state update, then an optional
            ' unblock. If a later step fails, the earlier ones stay saved and the error message is
            ' shown.
            da.Fill(New DataTable)
            da = New SqlDataAdapter(cmdestado)
            da.Fill(New DataTable)
            If CheckBoxmddesq.Checked Then
                Dim dthab As New DataTable
                da = New SqlDataAdapter(cmdhab)
                da.Fill(dthab)
                ' Unblocking passes 0, undoing the 1 that was set when the task was saved with
                ' "bloquea".
                BloqueaHabitacion(conexion, Convert.ToString(dthab.Rows(0)("MAHABITACION")), 0)
            End If
        Catch ex As Exception
            MsgBox("No se ha podido guardar el seguimiento" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try

        TextBoxmacc.Text = ""
        CheckBoxmresuelta.Checked = False
        CheckBoxmddesq.Checked = False
        LabelIMG2.Text = "Sin imagen"
        PictureBoxIMG2.BackgroundImage = Nothing
        ' Reloads the follow-ups of the same task, whose id is still in Labelagid, and then
        ' refreshes the task list so the new state shows.
        CargaSeguimiento()
        Buttonmact_Click(sender, e)
    End Sub

    ''' <summary>
    ''' HABLOQUEADA takes the room out of every availability query (… AND HABLOQUEADA = 0).
    ''' </summary>
    Private Sub BloqueaHabitacion(conexion As SqlConnection, habitacion As String, bloqueada As Integer)
        ' The caller must pass an open connection, because this method neither opens nor closes
        ' it. A value of 1 blocks the room and 0 unblocks it. Every HABITACIONES row with that
        ' room number is updated.
        Dim cmd As New SqlCommand("UPDATE HABITACIONES SET HABLOQUEADA = @bloqueada WHERE HANUMEROHAB = @habitacion", conexion)
        cmd.Parameters.AddWithValue("@bloqueada", bloqueada)
        cmd.Parameters.AddWithValue("@habitacion", habitacion)
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(New DataTable)
    End Sub
End Class
