''' <summary>
''' Lists occupied rooms for a month and year chosen by the user. On load, the month and year boxes
''' are filled and preset to today. Clicking PictureBox2 turns the Text of both boxes into a WHERE
''' fragment, runs a grouped query over DETALLEOCUPACION and binds the result to the grid. Clicking
''' PictureBox4 removes the form's button from Principal.FlowLayoutBotones and then disposes the
''' form. The month clause is added only when the month box's Text exactly matches one of the Case
''' names.
''' </summary>
Public Class ListadoHabitacionesOcupadas

    Private Sub ListadoHabitacionesOcupadas_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The month names are the ones PictureBox2_Click matches.
        ComboBox7mes.Items.Clear()
        ComboBox7mes.Items.AddRange({"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        ' The list is zero-based and in calendar order, so the index is the month number minus
        ' one: in March, Month is 3, giving index 2, which is "MARZO".
        ComboBox7mes.SelectedIndex = Date.Today.Month - 1
        ComboBox5ano.Items.Clear()
        ' With current year Y, the items run from Y-3 to Y+1, which makes five entries.
        For ano = Date.Today.Year - 3 To Date.Today.Year + 1
            ComboBox5ano.Items.Add(CStr(ano))
        Next
        ComboBox5ano.Text = CStr(Date.Today.Year)
    End Sub

    ''' <summary>
    ''' Lists the rooms whose guests entered in the chosen month and year. The filter fragment comes
    ''' from the year and month boxes: for "MARZO", Q1 becomes "3" and " AND MONTH(fechainicio) =
    ''' '3'" is appended after the year clause.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim sq1 As String, Q1 As Object
        sq1 = ""

        ' The year clause is always set first, so when the Select runs sq1 is not empty and each
        ' month case appends its clause after the year clause.
        sq1 = " AND YEAR(fechainicio) = '" + ComboBox5ano.Text + "' "
        ' If the Text matches no Case, for example a typed value, no month clause is added and the
        ' query filters by year alone.
        Select Case ComboBox7mes.Text
            Case "ENERO"

                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '1'"
                    Q1 = "1"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '1'"
                    Q1 = "1"
                End If

            Case "FEBRERO"

                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '2'"
                    Q1 = "2"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '2'"
                    Q1 = "2"
                End If

            Case "MARZO"
                Q1 = "3"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '3'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '3'"
                End If

            Case "ABRIL"
                Q1 = "4"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '4'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '4'"
                End If

            Case "MAYO"
                Q1 = "5"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '5'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '5'"
                End If

            Case "JUNIO"
                Q1 = "6"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '6'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '6'"
                End If

            Case "JULIO"
                Q1 = "7"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '7'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '7'"
                End If

            Case "AGOSTO"
                Q1 = "8"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '8'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '8'"
                End If

            Case "SEPTIEMBRE"
                Q1 = "9"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '9'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '9'"
                End If

            Case "OCTUBRE"
                Q1 = "10"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '10'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '10'"
                End If

            Case "NOVIEMBRE"
                Q1 = "11"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '11'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '11'"
                End If

            Case "DICIEMBRE"
                Q1 = "12"
                If sq1 = "" Then
                    sq1 = " AND MONTH(fechainicio) = '12'"
                Else
                    sq1 = sq1 + " AND MONTH(fechainicio) = '12'"
                End If
        End Select

        ' fechainicio is the day the guests entered the room (DETALLEOCUPACION.DOFECHA).
        Dim conexion As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        conexion.Open()
        ' The state is checked after Open, and the handler returns before any command is built.
        If conexion.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' Each DETALLEOCUPACION row is counted as one guest. Grouping by room, reservation and
        ' date gives one row per stay, with COUNT(*) as huespedes and MAX(DODIAS) as dias. Three
        ' rows for the same room, reservation and date with DODIAS 2, 2 and 3 give huespedes 3 and
        ' dias 3. The condition 1 = 1 lets sq1 begin with AND.
        Dim cmd As New SqlClient.SqlCommand("SELECT habitacion,reserva,fechainicio,dias,huespedes FROM
        (SELECT DONUMHABIACION AS habitacion,DOIDRESERVA AS reserva,DOFECHA AS fechainicio,MAX(DODIAS) AS dias,COUNT(*) AS huespedes
        FROM DETALLEOCUPACION GROUP BY DONUMHABIACION,DOIDRESERVA,DOFECHA) AS ocupadas
        WHERE 1 = 1 " & sq1 & " ORDER BY fechainicio,habitacion", conexion)
        Dim dt As New DataTable
        ' Finally closes the connection whether Fill succeeds or fails, including on the Exit Sub
        ' inside Catch.
        Try
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las habitaciones ocupadas" & vbLf & ex.Message, vbCritical)
            Exit Sub
        Finally
            conexion.Close()
        End Try
        ' The DataTable's column names come from the aliases in the SELECT. Renaming an alias
        ' there makes the matching Columns lookup below fail.
        DataGridViewconhab.DataSource = dt
        DataGridViewconhab.Columns("habitacion").HeaderText = "Habitación"
        DataGridViewconhab.Columns("reserva").HeaderText = "Reserva"
        DataGridViewconhab.Columns("fechainicio").HeaderText = "Entrada"
        DataGridViewconhab.Columns("dias").HeaderText = "Días"
        DataGridViewconhab.Columns("huespedes").HeaderText = "Huéspedes"
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        'Buscamos el control con el nombre del formulario y lo destruimos
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            ' The button is found by its Text matching this form's caption, and every button that
            ' matches is disposed.
            If ctrl.Text = "Listado Habitaciones Ocupadas" Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()

    End Sub
End Class
