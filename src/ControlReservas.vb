' Looks up the change traces of restaurant reservations. Typing three or more characters in the
' name box fills a list with matching client names, and clicking a name confirms it by exact
' lookup. The search picture then loads the traces into the grid, filtered by reservation date and
' optionally by reservation number or name. Each handler opens its own connection from
' CadenaConexionPrivaviaH and closes it after filling a DataTable. The SQL comes from three
' overridable functions, so a subclass can reuse the screen if it returns the same column names
' and order these handlers read.
Imports System.Data.SqlClient
Imports System.IO.File
Public Class ControlReservas
    ''' <summary>
    ''' Holds the name last confirmed from the list, because the list's value member is the name
    ''' column. It starts at 0 before any pick.
    ''' </summary>
    Private idClienteRest As Object = 0

    Private Sub TextBoxahnombusacrt_TextChanged(sender As Object, e As EventArgs) Handles TextBoxahnombusacrt.TextChanged
        ' Only three or more characters start a lookup. With one or two, the list keeps whatever
        ' it showed before.
        If Len(TextBoxahnombusacrt.Text) > 2 Then
            Me.Cursor = Cursors.Default
            ListBoxahnomacrt.Visible = True
            TopMost = True
            Dim cnn As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            Try
                ' An open failure is swallowed here. The state check below catches it instead,
                ' shows the message and leaves.
                cnn.Open()
            Catch ex As Exception
            End Try
            If cnn.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim cmd As SqlCommand = New SqlCommand(SQLNombres(), cnn)
            ' The typed text goes in as a parameter, and SQLNombres wraps it in % on both sides,
            ' so "gar" matches any name containing it.
            cmd.Parameters.AddWithValue("@nombre", TextBoxahnombusacrt.Text.Trim())

            Dim lista As DataTable = New DataTable()
            Dim dataAdapter As SqlDataAdapter = New SqlDataAdapter(cmd)
            Try
                dataAdapter.Fill(lista)
            Catch ex As Exception
                MsgBox("Error al buscar el cliente", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                cnn.Close()
                Exit Sub
            End Try
            With Me.ListBoxahnomacrt
                ' Both display and value members are the name, so SelectedValue is the client name
                ' itself, which the click handler looks up again.
                .DataSource = lista
                .DisplayMember = "nombre"
                .ValueMember = "nombre"
            End With
            cnn.Close()

        End If

    End Sub
    Private Sub ListBoxahnomacrt_Click(sender As Object, e As EventArgs) Handles ListBoxahnomacrt.Click
        Dim INaho As Object = ListBoxahnomacrt.SelectedValue
        Dim cnn As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            cnn.Open()
        Catch ex As Exception
        End Try
        If cnn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As SqlCommand = New SqlCommand(SQLNombre(), cnn)
        ' A click on an empty list gives a null SelectedValue, which Convert.ToString turns into
        ' an empty string that matches no row.
        cmd.Parameters.AddWithValue("@nombre", Convert.ToString(INaho))

        Dim list As DataTable = New DataTable()
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        Try
            da.Fill(list)
        Catch ex As Exception
            MsgBox("No se ha podido mostrar los clientes", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try
        ' With no exact match, the list stays open and the name box is left untouched.
        If list.Rows.Count = 0 Then
            cnn.Close()
            Exit Sub
        End If
        ' The row is read as "NOMBRE" although the alias is "nombre"; DataRow name lookup ignores
        ' case when only one column matches. Setting the text fires TextChanged, which queries
        ' again and makes the list visible. Hiding the list must therefore come after this line.
        TextBoxahnombusacrt.Text = Convert.ToString(list.Rows(0)("NOMBRE"))
        idClienteRest = INaho
        ListBoxahnomacrt.Visible = False
        cnn.Close()

    End Sub

    Private Sub PictureBoxaccrt_Click(sender As Object, e As EventArgs) Handles PictureBoxaccrt.Click
        Dim Res As String = ""
        ' A reservation number wins: it clears the name box, so the name check below finds it
        ' empty and Res keeps the RESRID filter. With both boxes empty, only the date condition
        ' applies.
        If TextBoxresvrtacc.Text.Trim() <> "" Then
            TextBoxahnombusacrt.Text = ""
            Res = " AND RESRID = @resrid"

        End If
        If TextBoxahnombusacrt.Text.Trim() <> "" Then
            Res = " AND RESRNOMBRECOMPLETO = @nombre"
        End If
        Dim cnn As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            cnn.Open()
        Catch ex As Exception
        End Try
        If cnn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Operador As String = ComboBoxrtcontrolacrt.Text.Trim()
        ' The operator is pasted into the SQL text, so only these six comparison operators pass.
        ' Anything else, including an empty box, becomes "=".
        Select Case Operador
            Case "=", ">=", ">", "<=", "<", "<>"
            Case Else
                Operador = "="
        End Select

        Dim cmd As SqlCommand = ComandoTrazas(Operador, Res, cnn)
        ' Both parameters are always added, even when Res refers to one of them or to none.
        cmd.Parameters.AddWithValue("@resrid", TextBoxresvrtacc.Text.Trim())
        cmd.Parameters.AddWithValue("@nombre", TextBoxahnombusacrt.Text.Trim())
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        Dim Tabla As DataTable = New DataTable
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox("No se ha podido mostrar los clientes", MsgBoxStyle.Critical)
            ' The cursor is reset on failure here, as in the other handlers' error paths.
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try
        DataGridViewgrrtac.DataSource = Tabla

        ' Headers and widths go by position, so they depend on the thirteen-column order that
        ' ComandoTrazas returns.
        DataGridViewgrrtac.Columns(0).HeaderText = "Nº Res"
        DataGridViewgrrtac.Columns(0).Width = 50
        DataGridViewgrrtac.Columns(1).HeaderText = "Pax"
        DataGridViewgrrtac.Columns(1).Width = 50
        DataGridViewgrrtac.Columns(2).HeaderText = "Nombre"
        DataGridViewgrrtac.Columns(2).Width = 200
        DataGridViewgrrtac.Columns(3).HeaderText = "Fecha"
        DataGridViewgrrtac.Columns(3).Width = 80
        DataGridViewgrrtac.Columns(4).HeaderText = "Hora"
        DataGridViewgrrtac.Columns(4).Width = 60
        DataGridViewgrrtac.Columns(5).HeaderText = "Servicio"
        DataGridViewgrrtac.Columns(5).Width = 120
        DataGridViewgrrtac.Columns(6).HeaderText = "Comedor"
        DataGridViewgrrtac.Columns(6).Width = 120
        ' Column 7 (RESRTESTADO) and column 12 (RESRTIPOCOMIDA) stay in the table but are hidden.
        ' The loop below still reads the meal-type code from column 12.
        DataGridViewgrrtac.Columns(7).Visible = False
        DataGridViewgrrtac.Columns(8).HeaderText = "Fecha Acc"
        DataGridViewgrrtac.Columns(8).Width = 110


        DataGridViewgrrtac.Columns(9).HeaderText = "Modificación"
        DataGridViewgrrtac.Columns(9).Width = 150
        DataGridViewgrrtac.Columns(10).HeaderText = "Observación"
        DataGridViewgrrtac.Columns(10).Width = 450
        DataGridViewgrrtac.Columns(11).HeaderText = "Usuario"
        DataGridViewgrrtac.Columns(11).Width = 120

        DataGridViewgrrtac.Columns(12).Visible = False

        cnn.Close()

        ' The Servicio text is replaced according to the hidden meal-type code: 1 Comida, 2 Cena,
        ' 3 Desayuno, 10 Merienda. Other codes keep the name that TIPOCOMIDA returned. For
        ' example, a row with code 2 shows "Cena".
        For Each linea As DataGridViewRow In DataGridViewgrrtac.Rows
            ' A null meal type skips the replacement and keeps the joined name.
            If linea.Cells("RESRTIPOCOMIDA").Value IsNot DBNull.Value Then
                Select Case linea.Cells("RESRTIPOCOMIDA").Value
                    Case "1"
                        linea.Cells("TCONOMBRE").Value = "Comida"
                    Case "2"
                        linea.Cells("TCONOMBRE").Value = "Cena"
                    Case "3"
                        linea.Cells("TCONOMBRE").Value = "Desayuno"
                    Case "10"
                        linea.Cells("TCONOMBRE").Value = "Merienda"
                End Select
            End If

        Next

    End Sub

    ''' <summary>
    ''' Names offered while typing (@nombre). ControlReservasHabit offers the clients of the room
    ''' reservations.
    ''' </summary>
    Protected Overridable Function SQLNombres() As String
        ' DISTINCT collapses a client with several bookings to one entry, and the ordering keeps
        ' the list alphabetical.
        Return "SELECT DISTINCT RESRNOMBRECOMPLETO as nombre
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            where RESRNOMBRECOMPLETO like '%' + @nombre + '%'
            ORDER BY RESRNOMBRECOMPLETO "
    End Function

    ''' <summary>The name picked in the list, looked up again by exact match (@nombre).</summary>
    Protected Overridable Function SQLNombre() As String
        ' The exact match confirms the picked name still exists in RESERVASREST before the box
        ' takes it.
        Return "SELECT DISTINCT RESRNOMBRECOMPLETO as nombre
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            where RESRNOMBRECOMPLETO = @nombre"
    End Function

    ''' <summary>
    ''' The traces of the reservations whose date compares by Operador with the picker, with the
    ''' extra condition Res on RESRID (@resrid) or RESRNOMBRECOMPLETO (@nombre): here the restaurant
    ''' bookings (TZDONDE = 1). The thirteen columns keep the order and names the grid code reads.
    ''' </summary>
    Protected Overridable Function ComandoTrazas(Operador As String, Res As String, cnn As SqlConnection) As SqlCommand
        ' The picker date becomes text in the current culture and is cut to its first ten
        ' characters. With dd/MM/yyyy, 25/03/2024 14:30:00 becomes 25/03/2024. The empty COMNOMBRE
        ' keeps the thirteen columns in the order the header code of PictureBoxaccrt_Click indexes
        ' by position.
        Return New SqlCommand("SELECT RESRID,RESRPAX,RESRNOMBRECOMPLETO,RESRFECHARES,RESRHORA,TCONOMBRE,'' as COMNOMBRE
        ,RESRTESTADO,TZFECHA,TTZACCION,TZOBSERVACION,EMUSUARIO,RESRTIPOCOMIDA
        FROM trazas 
        inner join SHERCOGESTIONHOTEL.dbo.RESERVASREST on RESRID = TZRESERVA
        inner join TIPOTRAZA on TZIDACCION = TTZID
        inner join TIPOCOMIDA on RESRTIPOCOMIDA = TCOID   
        inner join EMPLEADOS on EMID = TZEMPLEADO
        where TZDONDE = 1 and RESRFECHARES " & Operador & " '" & Mid(DateTimePickergrrtacrt.Value, 1, 10) & "' " & Res & " ", cnn)
    End Function
End Class
