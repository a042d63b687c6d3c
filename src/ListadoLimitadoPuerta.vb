' A Windows form that keeps a day's list of people entered by hand at the door, stored in
' ACCESOSAMANO. One click handler loads the rows for the picked date, joined to EMPLEADOS and kept
' only where the entering employee has access level 11. Another handler checks the text boxes,
' inserts a row for the current employee and the picked date, then reruns the same query to
' refresh the grid. A third deletes the selected grid rows by name, place and date, and a fourth
' removes the matching button from the main form and closes this form. Each handler opens and
' closes its own connection, and the delete depends on the column names the queries produce.
Imports System.Data.SqlClient

Public Class ListadoLimitadoPuerta
    Private Sub PictureBoxaccrt_Click(sender As Object, e As EventArgs) Handles PictureBoxaccrt.Click
        '    1. Conectar con la base de datos
        Dim DatosRecuperarReservas As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        DatosRecuperarReservas.Open()
        ' Only the Else branch does anything: when the connection is not open, it warns, resets
        ' the cursor and stops before any query runs.
        If DatosRecuperarReservas.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        '    2. Recuperar Las reservas         
        Dim recuperar As String = ""
        Dim codigoreservas As String = ""
        recuperar = "SELECT DISTINCT AMPAX AS PAX, AMNOMBRE AS RESRNOMBRECOMPLETO, AMDONDE AS donde, AMFECHA,AMFECHASALIDA 
        FROM SHERCOGESTIONHOTEL.DBO.ACCESOSAMANO
        inner join EMPLEADOS on emid = AMEMPEADO
        WHERE AMFECHA = @fecha and (EMNIVELACCESO = 11 )"
        ' The ORDER BY is added on its own line, but the finished text is the same query that the
        ' insert handler uses to refresh the grid; keep the two in step.
        recuperar += " order by  RESRNOMBRECOMPLETO"

        ' Recurar la DATA TABLE
        Dim ordensqlrecuperar As New SqlCommand(recuperar, DatosRecuperarReservas)
        ' Mid on the picker's Date converts it to text in the current culture and keeps the first
        ' 10 characters, which drops the time. For example, a value shown as 10 date characters
        ' followed by a space and a time keeps only those 10 date characters, so the match is by
        ' day.
        ordensqlrecuperar.Parameters.AddWithValue("@fecha", Mid(DateTimePickerlispta.Value, 1, 10))
        Dim adaptadorrecuperar As New SqlDataAdapter(ordensqlrecuperar)
        Dim tablarecuperar As New DataTable
        Try
            adaptadorrecuperar.Fill(tablarecuperar)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las reservas" & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            DatosRecuperarReservas.Close()
            Exit Sub
        End Try
        ' 3 Cargar en el DataGridView las reservas
        DataGridViewlispta.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Binding creates the grid columns in SELECT order, so indexes 0 to 4 are PAX,
        ' RESRNOMBRECOMPLETO, donde, AMFECHA and AMFECHASALIDA; reordering the query shifts these
        ' headers and widths.
        DataGridViewlispta.DataSource = tablarecuperar
        DataGridViewlispta.Columns(0).HeaderText = "Pax"
        DataGridViewlispta.Columns(0).Width = 35
        DataGridViewlispta.Columns(1).HeaderText = "Nombre"
        DataGridViewlispta.Columns(1).Width = 400
        DataGridViewlispta.Columns(2).HeaderText = "Lugar"
        DataGridViewlispta.Columns(2).Width = 180
        DataGridViewlispta.Columns(3).HeaderText = "Desde"
        DataGridViewlispta.Columns(3).Width = 180
        DataGridViewlispta.Columns(4).HeaderText = "Hasta"
        DataGridViewlispta.Columns(4).Width = 180

        DatosRecuperarReservas.Close()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Only the first empty field found is reported, checked in the order name, pax, place.
        If TextBoxNRNOMlis.Text.Trim = ""
            MsgBox("No has puesto el nombre")
        ElseIf TextBoxlpax.Text.Trim = ""
            MsgBox("No has puesto el pax")
        ElseIf TextBoxlislug.Text.Trim = ""
            MsgBox("No has puesto el lugar(Por ejemplo, Trabajador, Reunión o Jardinero")
        Else
            'Convertimos a mayusculas el texto del nombre
            TextBoxNRNOMlis.Text = TextBoxNRNOMlis.Text.ToUpper()

            '1-Conecto la base de datos
            Dim c_sqlconexion As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            c_sqlconexion.Open()
            If c_sqlconexion.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", vbCritical)
                Exit Sub
            End If
            '2-Pasar a variables los datos necesarios para subir
            Dim stringordenSQL1 As String = ""
            stringordenSQL1 = "INSERT INTO ACCESOSAMANO (AMNOMBRE,AMPAX,AMDONDE,AMFECHA,AMEMPEADO,AMFECHASALIDA)
        VALUES (@nombre,@pax,@donde,@fecha,
        @empleado,@fechasalida)"
            ' Recurar la DATA TABLE
            Dim ordensqlrecuperar As New SqlCommand(stringordenSQL1, c_sqlconexion)
            ordensqlrecuperar.Parameters.AddWithValue("@nombre", TextBoxNRNOMlis.Text.Trim)
            ordensqlrecuperar.Parameters.AddWithValue("@pax", TextBoxlpax.Text.Trim)
            ordensqlrecuperar.Parameters.AddWithValue("@donde", TextBoxlislug.Text.Trim)
            ordensqlrecuperar.Parameters.AddWithValue("@fecha", Mid(DateTimePickerlispta.Value, 1, 10))
            ' AMEMPEADO is the logged-in employee's id; because the list query joins EMPLEADOS
            ' with level 11, the new row only appears if that employee has that level.
            ordensqlrecuperar.Parameters.AddWithValue("@empleado", Convert.ToString(LasVariables.IDEmpleado))
            ' Entry and exit dates both take the picked day.
            ordensqlrecuperar.Parameters.AddWithValue("@fechasalida", Mid(DateTimePickerlispta.Value, 1, 10))
            Dim adaptadorrecuperar As New SqlDataAdapter(ordensqlrecuperar)
            Dim tablarecuperar As New DataTable
            Try
                ' Fill is used to run the INSERT; it returns no rows, so the table stays empty.
                adaptadorrecuperar.Fill(tablarecuperar)
            Catch ex As Exception
                MsgBox("No se ha podido añadir a mano a la persona" & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                c_sqlconexion.Close()
                Exit Sub
            End Try
            '3- Recuperar la fila que he introducido y cargalarla
            Dim recuperar As String = ""
            Dim recuperar2 As String = ""
            recuperar = "SELECT DISTINCT AMPAX AS PAX, AMNOMBRE AS RESRNOMBRECOMPLETO, AMDONDE AS donde, AMFECHA,AMFECHASALIDA 
        FROM SHERCOGESTIONHOTEL.DBO.ACCESOSAMANO
        inner join EMPLEADOS on emid = AMEMPEADO
        WHERE AMFECHA = @fecha and (EMNIVELACCESO = 11 ) order by  RESRNOMBRECOMPLETO"

            ' Recurar la DATA TABLE
            Dim ordensqlrecuperar2 As New SqlCommand(recuperar, c_sqlconexion)
            ordensqlrecuperar2.Parameters.AddWithValue("@fecha", Mid(DateTimePickerlispta.Value, 1, 10))
            Dim adaptadorrecuperar2 As New SqlDataAdapter(ordensqlrecuperar2)
            Dim tablarecuperar2 As New DataTable
            Try
                adaptadorrecuperar2.Fill(tablarecuperar2)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar el listado" & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                c_sqlconexion.Close()
                Exit Sub
            End Try
            ' The filled DataTable holds its own copy of the rows, so the connection can close
            ' before binding; the headers and widths set by the load handler are not set here.
            c_sqlconexion.Close()
            DataGridViewlispta.DataSource = tablarecuperar2
            ' The pax box is not cleared, so its value carries over to the next entry.
            TextBoxNRNOMlis.Text = ""
            TextBoxlislug.Text = ""
        End If

    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        '1-Conecto la base de datos
        Dim baseborraredlistadopuerta As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        baseborraredlistadopuerta.Open()
        If baseborraredlistadopuerta.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        '2-Recupero las filas seleccionadas (Nombre apellidos y fecha)
        For Each row As DataGridViewRow In DataGridViewlispta.SelectedRows
            ' The cells are found by the query aliases, so the grid must have been bound by one of
            ' the two queries above.
            Dim valnombre As Object = row.Cells("RESRNOMBRECOMPLETO").Value
            Dim valdonde As Object = row.Cells("donde").Value
            Dim valdia As String = Mid(DateTimePickerlispta.Value, 1, 10)
            ' Rows are matched on name, place and the picker's date, not on a key, so every row
            ' sharing those three values is deleted, whatever its pax or employee.
            Dim selectborrado As Object = "delete from ACCESOSAMANO where AMNOMBRE = @nombre
            and AMDONDE = @donde and AMFECHA = @fecha"
            Dim scmbaseborrarhospedados As New SqlCommand(selectborrado, baseborraredlistadopuerta)
            scmbaseborrarhospedados.Parameters.AddWithValue("@nombre", valnombre)
            scmbaseborrarhospedados.Parameters.AddWithValue("@donde", valdonde)
            scmbaseborrarhospedados.Parameters.AddWithValue("@fecha", valdia)
            Dim sdabaseborrarhospedados As New SqlDataAdapter(scmbaseborrarhospedados)
            Dim dtbaseborrarhospedados As New DataTable
            Try
                sdabaseborrarhospedados.Fill(dtbaseborrarhospedados)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar del listado a mano" & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                baseborraredlistadopuerta.Close()
                ' Rows deleted before a failure stay deleted, and the remaining selected rows are
                ' not attempted.
                Exit Sub
            End Try
            ' A row leaves the grid only after its DELETE has run without error.
            DataGridViewlispta.Rows.Remove(row)
        Next
        baseborraredlistadopuerta.Close()

    End Sub
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        '3- Cerramos ventana
        For Each elcontrol As Control In Principal.FlowLayoutBotones.Controls
            ' The button on the main form's panel is found by its caption text, so the caption
            ' must match this string exactly.
            If elcontrol.Text = "Listado puerta monjes" Then
                elcontrol.Dispose()
            End If
        Next
        ' The form is disposed and then closed.
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
