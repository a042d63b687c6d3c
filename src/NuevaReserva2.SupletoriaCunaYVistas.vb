' Event handlers for the new-reservation form cover several tasks. They copy the selected
' room-type rows into shared rr fields and open the room-assignment dialog for each row. They show
' or hide the quantity combos for the supplementary bed, cot and network-use options, and keep the
' detail and summary reservation grids mutually exclusive. They also fill the guest fields from a
' client chosen in the search list box.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Math
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Net.Security

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the selected rows first so that an empty selection only shows a message. Otherwise
    ''' each selected row loads the shared rr fields and then opens ReservarHabitaciones2 modally,
    ''' once per row, so the dialog can read that row's values.
    ''' </summary>
    Private Sub PictureBoxgrreasig_Click(sender As Object, e As EventArgs)
        Dim numTIPHAB As Integer = 0
        For Each fila As DataGridViewRow In DataGridViewreservas.SelectedRows
            numTIPHAB = numTIPHAB + 1
        Next
        If numTIPHAB = 0 Then
            MsgBox("No hay tipo de habitacion añadida para asignar")
        Else
            rridreserva = Labelnumres2NR.Text
            For Each fila As DataGridViewRow In DataGridViewreservas.SelectedRows
                ' Mid keeps the first 10 characters of the cell text, which drops any time portion
                ' after the date.
                rrfechaini = Mid(fila.Cells("RESFECHAINI").Value, 1, 10)
                rrfechafin = Mid(fila.Cells("RESFECHAFIN").Value, 1, 10)
                rrfechafin2 = Mid(fila.Cells("RESFECHAFIN2").Value, 1, 10)
                rrPAX = Trim(fila.Cells("RESPAX").Value)
                ' Number of whole days from start to end date, for example a start on day 1 and an
                ' end on day 4 gives 3.
                rrLosDias = DateDiff("d", CDate(rrfechaini), CDate(rrfechafin))

                ReservarHabitaciones2.ShowDialog()
            Next
        End If
    End Sub


    Private Sub CheckBoxconsup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxconsup.CheckedChanged

        If CheckBoxconsup.Checked = True Then
            ComboBoxsup.Visible = True
            ComboBoxsup.Text = "1"
        Else
            ComboBoxsup.Visible = False
        End If

        ' Changing the supplementary-bed option clears the rows of the table bound to the
        ' availability grid and then unbinds it, so availability has to be searched again.
        dtLimpia = Me.DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing

    End Sub

    Private Sub CheckBoxcuna_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxcuna.CheckedChanged

        If CheckBoxcuna.Checked = True Then
            ComboBoxcuna.Visible = True
            ComboBoxcuna.Text = "1"
        Else
            ComboBoxcuna.Visible = False
        End If

    End Sub

    Private Sub CheckBoxusored_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxusored.CheckedChanged
        If CheckBoxusored.Checked = True Then
            ComboBoxUSORED.Visible = True
            ComboBoxUSORED.Text = "1"
        Else
            ComboBoxUSORED.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Setting the other checkbox fires its handler once. That handler assigns this box the value
    ''' it already has, so no further event follows and the two boxes stay opposite.
    ''' </summary>
    Private Sub CheckBoxvistdet_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxvistdet.CheckedChanged
        If CheckBoxvistdet.Checked = True Then
            DataGridViewreservas.Visible = True
            DataGridViewreservas2.Visible = False
            CheckBoxvistres.Checked = False
            CheckBoxvistdet.Checked = True
        Else
            DataGridViewreservas.Visible = False
            DataGridViewreservas2.Visible = True
            CheckBoxvistres.Checked = True
            CheckBoxvistdet.Checked = False
        End If
    End Sub

    Private Sub CheckBoxvistres_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxvistres.CheckedChanged
        If CheckBoxvistres.Checked = True Then
            DataGridViewreservas2.Visible = True
            DataGridViewreservas.Visible = False
            CheckBoxvistres.Checked = True
            CheckBoxvistdet.Checked = False
        Else
            DataGridViewreservas2.Visible = False
            DataGridViewreservas.Visible = True
            CheckBoxvistres.Checked = False
            CheckBoxvistdet.Checked = True
        End If
    End Sub

    Private Sub ListBoxbn_Click(sender As Object, e As EventArgs) Handles ListBoxbn.Click
        ' The selected value is used as the client id, and Nothing is sent as an empty string.
        Dim cliente As Object = ListBoxbn.SelectedValue

        Dim con As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)   ' ABRIMOS CONEXION
        ' Open errors are ignored here and detected by the connection state check below.
        Try
            con.Open()
        Catch ex As Exception
        End Try
        If con.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim command As SqlCommand = New SqlCommand("select  USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI, USID,USTELEFONOMOVIL,USEMAIL,USEMPRESA
            from CLIENTESRESERVA where usid = @usid", con)
        command.Parameters.AddWithValue("@usid", If(cliente, ""))
        Dim dt As DataTable = New DataTable()
        Dim sda As SqlDataAdapter = New SqlDataAdapter(command)
        Try
            sda.Fill(dt)
        Catch ex As Exception
            MsgBox("Error al buscar el grupo", vbCritical)
            Me.Cursor = Cursors.Default
            con.Close()
            Exit Sub
        End Try

        Try
            ' If the query returns no row, the exception is swallowed, so the fields keep their
            ' old values while the list is still hidden.
            TextBoxNRNOM.Text = Convert.ToString(dt.Rows(0)("USNOMBRE"))
            TextBoxNR1APE.Text = Convert.ToString(dt.Rows(0)("USAPELLIDO1"))
            TextBoxNR2APE.Text = Convert.ToString(dt.Rows(0)("USAPELLIDO2"))
            TextBoxNRTELEF.Text = Convert.ToString(dt.Rows(0)("USTELEFONOMOVIL"))
            TextBoxNREMAIL.Text = Convert.ToString(dt.Rows(0)("USEMAIL"))
            TextBoxNREMPR.Text = Convert.ToString(dt.Rows(0)("USEMPRESA"))
        Catch
        End Try
        ListBoxbn.Visible = False
        con.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears the search text and hides the results list without touching the guest fields.
        TextBoxbn.Text = ""
        ListBoxbn.Visible = False
    End Sub

    Private Sub DataGridViewreservas_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridViewreservas.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            ' The context menu opens at the cursor's screen position, wherever the right click
            ' lands in the grid.
            ContextMenueliminar.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

End Class
