' Lists rooms of stay type 1 whose state is not 1 in a grid, all labelled dirty, and lets the user
' release the selected rooms by setting their state to 1. Load and the PictureBox2 click run the
' same query and apply the same grid layout. The PictureBox1 click first collects the rooms a
' guest holds today. For each selected room outside that set it writes a release record, updates
' the room and writes a trace entry, then reloads the grid. Each handler opens its own connection
' from LasVariables and reuses it for every command it runs.
Imports System.Data.SqlClient
Public Class LiberarHabitaciones
    Dim celdapcL As New DataGridViewCheckBoxColumn
    Dim contaCOM2 As Object = 0

    Private Sub LiberarHabitaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        celdapcL.Name = "SelhL"
        celdapcL.HeaderText = "L"
        celdapcL.Width = 25
        celdapcL.ReadOnly = False

        Dim CONN As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        CONN.Open()
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Every row shows the fixed 'Sucia' label. Rows with HAESTADO equal to 1 are left out,
        ' which is how a released room drops from the list after the PictureBox1 handler sets that
        ' state.
        Dim SQLQuery As String = "SELECT distinct HANUMEROHAB,'Sucia' as CONDICION,HAESTADO,CHNOMBRE,TCNOMBRECAMA 
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        where HATIPOESTACIA = 1  and HAESTADO <> 1
        ORDER BY HANUMEROHAB"
        Dim CMD As New SqlClient.SqlCommand(SQLQuery, CONN)
        Dim DAP As New SqlClient.SqlDataAdapter(CMD)
        Dim DT As New DataTable
        CMD.CommandTimeout = 100
        Try
            DAP.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el control de las habitaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            ' Binding the table generates one column per SELECT field, in the same order and named
            ' after the field. So indexes 0 to 4 below are HANUMEROHAB, CONDICION, HAESTADO,
            ' CHNOMBRE and TCNOMBRECAMA, and the release handler finds the room number column by
            ' the name HANUMEROHAB. Changing the SELECT means changing this layout too.
            DataGridViewconhab.DataSource = DT
            DataGridViewconhab.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridViewconhab.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViewconhab.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DataGridViewconhab.Columns(0).HeaderText = "Habit"
            DataGridViewconhab.Columns(0).Width = 50
            DataGridViewconhab.Columns(1).HeaderText = "Estado"
            DataGridViewconhab.Columns(1).Width = 100
            ' HAESTADO stays in the bound data but is hidden; every row shown has a value other
            ' than 1 there.
            DataGridViewconhab.Columns(2).Visible = False
            DataGridViewconhab.Columns(3).HeaderText = "Tipo habit."
            DataGridViewconhab.Columns(3).Width = 200
            DataGridViewconhab.Columns(4).HeaderText = "Tipo cama"
            DataGridViewconhab.Columns(4).Width = 250

        Catch ex As Exception
            MsgBox("No se ha podido obtener LAS HABITACIONES PARA LIBERAR" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        CONN.Close()
    End Sub

    ''' <summary>
    ''' Re-reads the list with the same query and layout as Load, so rooms whose state has become 1
    ''' since the last load disappear.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim CONN As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        CONN.Open()
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim SQLQuery As String = "SELECT distinct HANUMEROHAB,'Sucia' as CONDICION,HAESTADO,CHNOMBRE,TCNOMBRECAMA 
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        where HATIPOESTACIA = 1  and HAESTADO <> 1
        ORDER BY HANUMEROHAB"
        Dim CMD As New SqlClient.SqlCommand(SQLQuery, CONN)

        Dim DAP As New SqlClient.SqlDataAdapter(CMD)
        Dim DT As New DataTable
        CMD.CommandTimeout = 100
        Try
            DAP.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el control de las habitaciones sucias" + vbLf + ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewconhab.DataSource = DT
            DataGridViewconhab.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridViewconhab.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViewconhab.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DataGridViewconhab.Columns(0).HeaderText = "Habit"
            DataGridViewconhab.Columns(0).Width = 50
            DataGridViewconhab.Columns(1).HeaderText = "Estado"
            DataGridViewconhab.Columns(1).Width = 100
            DataGridViewconhab.Columns(2).Visible = False
            DataGridViewconhab.Columns(3).HeaderText = "Tipo habit."
            DataGridViewconhab.Columns(3).Width = 200
            DataGridViewconhab.Columns(4).HeaderText = "Tipo cama"
            DataGridViewconhab.Columns(4).Width = 250

        Catch ex As Exception
            MsgBox("No se ha podido obtener LAS HABITACIONES PARA LIBERAR" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        CONN.Close()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim CONN As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        CONN.Open()
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Finds rooms a guest occupies today. A room qualifies when a reservation detail for it
        ' has the key handed over ('S') and an occupancy record exists for that reservation. The
        ' reservation must also have started before today and end after today. For a stay from the
        ' 10th to the 15th, the room is held on the 11th through the 14th, but not on the 10th
        ' (RESFECHAINI equals today) or the 15th (RESFECHAFIN is not after today). Only
        ' HANUMEROHAB is read from this result.
        Dim SQLQuery As String = "SELECT distinct HANUMEROHAB,'Cliente' as estado,HAESTADO,'Sucia' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVACION,EMNOMBRE,DRESIDRESERVA   
    ,'' as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between RESFECHAINI and RESFECHAFIN ) 
  and RESFECHAINI <> @fecha
  and RESFECHAFIN > @fecha AND DRESLLAVEENTREGADA = 'S'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )"
        Dim CMD As New SqlClient.SqlCommand(SQLQuery, CONN)
        ' The date is today's date with no time part, sent as a date value so SQL Server does not
        ' have to parse text.
        CMD.Parameters.AddWithValue("@fecha", Date.Today)

        Dim DAP As New SqlClient.SqlDataAdapter(CMD)
        Dim DT As New DataTable
        CMD.CommandTimeout = 100
        Try
            DAP.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido buscar a los clientes" + vbLf + ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Collects the trimmed guest room numbers and one placeholder per room; with rooms 101 and
        ' 205 returned, numerosHab holds "101" and "205" and numerosComoTexto becomes "@n0,@n1".
        Dim numerosComoTexto As String = ""
        Dim numerosHab As New List(Of String)
        For i As Integer = 0 To DT.Rows.Count - 1
            numerosHab.Add(Convert.ToString(DT.Rows(i)("HANUMEROHAB")).Trim())
            If numerosComoTexto = "" Then
                numerosComoTexto = "@n" & i
            Else
                numerosComoTexto = numerosComoTexto + ",@n" & i
            End If
        Next
        ' With no guest rooms the extra filter stays empty, since "not in ()" would not be valid
        ' SQL; otherwise it keeps the update from touching any guest room.
        Dim condicionhab As String = ""
        If numerosComoTexto = "" Then
            condicionhab = ""
        Else
            condicionhab = " and HANUMEROHAB not in (" + numerosComoTexto + ") "
        End If

        ' Each selected row runs its own commands, and each command takes effect on its own. An
        ' error shows a message and leaves the handler, so rooms already handled stay released and
        ' the grid is not reloaded.
        For Each row As DataGridViewRow In DataGridViewconhab.SelectedRows

            Dim nhab = row.Cells("HANUMEROHAB").Value
            ' Rooms held by a guest are skipped without a message, so they get no release record,
            ' update or trace. Both sides are trimmed so padding in the stored number does not
            ' defeat the match.
            If numerosHab.Contains(Convert.ToString(nhab).Trim()) Then Continue For
            ' The release record is written before the update, for every selected room not held
            ' by a guest.
            Dim SQLQcli As New SqlClient.SqlCommand("insert into LIBERARHABITACIONES (LHHABITACION,LHFECHALIB,LHEMPLEADO)
                        values (@hab,@fecha,@empleado)", CONN)
            SQLQcli.Parameters.AddWithValue("@hab", Convert.ToString(nhab))
            ' The time is sent as text formatted by the current culture rather than as a date
            ' value, so the server converts that text when it stores it.
            SQLQcli.Parameters.AddWithValue("@fecha", CStr(Date.Now))
            SQLQcli.Parameters.AddWithValue("@empleado", Convert.ToString(LasVariables.UsuarioActivo))
            ' Fill is what executes the insert; no rows come back, so DTcli stays empty.
            Dim DAPcli As New SqlClient.SqlDataAdapter(SQLQcli)
            Dim DTcli As New DataTable
            SQLQcli.CommandTimeout = 100

            Try
                DAPcli.Fill(DTcli)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la liberación" + vbLf + ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Setting the state to 1 is what removes the room from the list on reload. The guest
            ' exclusion repeats the earlier check in SQL. With rooms 101 and 205 held, the text
            ' ends in "not in (@n0,@n1)", and the loop gives each @nj the value numerosHab(j), so
            ' placeholders and values line up by index.
            Dim SQLQsup As New SqlClient.SqlCommand("update HABITACIONES set haestado = 1 where HANUMEROHAB = @hab " + condicionhab + "", CONN)
            SQLQsup.Parameters.AddWithValue("@hab", Convert.ToString(nhab))
            For j As Integer = 0 To numerosHab.Count - 1
                SQLQsup.Parameters.AddWithValue("@n" & j, numerosHab(j))
            Next
            Dim DAPsup As New SqlClient.SqlDataAdapter(SQLQsup)
            Dim DTsup As New DataTable
            SQLQsup.CommandTimeout = 100
            Try
                DAPsup.Fill(DTsup)
            Catch ex As Exception
                MsgBox("No se ha podido actualizar el estado de la habitacion" + vbLf + ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Records action code 14; the observation text is joined with the room number on the
            ' server, and the room number is also stored on its own.
            Dim SQLQtraz As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,14,
                        'Liberada habitación: ' + @hab,@hab)", CONN)
            SQLQtraz.Parameters.AddWithValue("@fecha", CStr(Date.Now))
            SQLQtraz.Parameters.AddWithValue("@empleado", Convert.ToString(LasVariables.UsuarioActivo))
            SQLQtraz.Parameters.AddWithValue("@hab", Convert.ToString(nhab))
            Dim DAPtraz As New SqlClient.SqlDataAdapter(SQLQtraz)
            Dim DTtraz As New DataTable
            SQLQtraz.CommandTimeout = 100
            Try
                DAPtraz.Fill(DTtraz)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" + vbLf + ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        Next

        ' Reloads with the Load query, so released rooms, now in state 1, drop out of the grid.
        ' The table the rows were selected from is replaced here, which clears the old selection.
        Dim SQLQuery2 As String = "SELECT distinct HANUMEROHAB,'Sucia' as CONDICION,HAESTADO,CHNOMBRE,TCNOMBRECAMA 
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        where HATIPOESTACIA = 1  and HAESTADO <> 1
        ORDER BY HANUMEROHAB"
        Dim CMD2 As New SqlClient.SqlCommand(SQLQuery2, CONN)
        Dim DAP2 As New SqlClient.SqlDataAdapter(CMD2)
        Dim DT2 As New DataTable
        CMD2.CommandTimeout = 100
        Try
            DAP2.Fill(DT2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el control de las habitaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewconhab.DataSource = DT2
            DataGridViewconhab.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridViewconhab.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViewconhab.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DataGridViewconhab.Columns(0).HeaderText = "Habit"
            DataGridViewconhab.Columns(0).Width = 50
            DataGridViewconhab.Columns(1).HeaderText = "Estado"
            DataGridViewconhab.Columns(1).Width = 100
            DataGridViewconhab.Columns(2).Visible = False
            DataGridViewconhab.Columns(3).HeaderText = "Tipo habit."
            DataGridViewconhab.Columns(3).Width = 200
            DataGridViewconhab.Columns(4).HeaderText = "Tipo cama"
            DataGridViewconhab.Columns(4).Width = 250

        Catch ex As Exception
            MsgBox("No se ha podido obtener LAS HABITACIONES PARA LIBERAR" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        CONN.Close()
    End Sub

End Class
