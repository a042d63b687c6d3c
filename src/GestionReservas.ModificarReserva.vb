' Lets the user pick one reservation from the reservations grid, loads its booking and client data
' from SQL Server into the shared LasVariables fields, and opens the ModificarReserva form, which
' reads those fields. After that dialog closes, the grid is reloaded and the search boxes and
' detail grid are cleared. A header-click handler recolours the grid's people-count, checkout and
' payment cells. Three text-changed handlers keep the date-range search boxes and
' MaskedTextBoxCont from holding values at the same time.
Imports System.Data.SqlClient
Imports System
Imports System.Security.Cryptography
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Data.OleDb
Imports IbanNet

Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxmodres_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxmodres.Click
        Dim b As Integer = 0
        Dim c As Integer = 0
        Dim o As String = "N"

        ' Each selected row overwrites the id and checkout flag, so c counts the selection and the
        ' values come from the last row visited. Only a count of exactly one is used below.
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            LasVariables.rridreserva = Trim(row.Cells("resid").Value)
            o = Trim(row.Cells("RESCHECKOUT").Value)
            c = c + 1
        Next

        If Not c = 1 Then
            MsgBox("Seleccione una reserva (solo una)")
        Else
            ' A reservation flagged "S" at checkout only goes on to editing if the typed code
            ' equals the CodigoModificacion setting. Any other input, including cancelling the
            ' prompt, leaves the sub.
            If o = "S" Then
                MsgBox("Reserva ya con check out, no se puede añadir nada")
                Dim codigo As String = InputBox("Escribe el codigo de modificación")
                If Not codigo = My.Settings.CodigoModificacion Then
                    Exit Sub
                End If
            End If

            Dim r As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            ' An exception from Open is swallowed here. The state check that follows is what
            ' decides whether to go on.
            Try
                r.Open()
            Catch ex As Exception
            End Try
            If r.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The reservation is joined to CLIENTESRESERVA by RESIDCLIENTE = USID, so the client's
            ' name and contact fields come back in the same row. Only rows with resestado = 0
            ' match.
            Dim s As New SqlCommand("SELECT RESFECHAINI,RESFECHAFIN,RESHORAINI,RESHORASAL,RESIDCLIENTE" & vbCrLf &
                "        ,RESPAX,RESOBSERVACION,RESGRUPO,RESIDTIPOCOMIDA,RESPICNIC,RESPRECIOCERRADO" & vbCrLf &
                "        ,RESCONPRECERRADO,RESESGRUPO,RESPRECIOGRUPO,RESCONPRECIOGRUPO,RESMENORES" & vbCrLf &
                vbTab & "    ,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USEMAIL,USTELEFONOMOVIL,RESPROCEDENCIA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA" & vbCrLf &
                "        ,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT" & vbCrLf &
                vbTab & "    FROM SHERCOGESTIONHOTEL.dbo.RESERVAS" & vbCrLf &
                vbTab & vbTab & "inner join CLIENTESRESERVA on RESIDCLIENTE = USID" & vbCrLf &
                "        where RESID = @resid and resestado = 0", r)
            ' The id is passed as a parameter rather than joined into the SQL text.
            s.Parameters.AddWithValue("@resid", LasVariables.rridreserva)
            Dim x As New SqlDataAdapter(s)
            Dim dtReserva As New DataTable
            s.CommandTimeout = 100
            Try
                x.Fill(dtReserva)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                r.Close()
                ' The cursor is reset even though this handler never changes it.
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Reads assume the query returned at least one row. Convert.ToString turns a DBNull
            ' column into an empty string, so nullable columns such as the second surname arrive
            ' as "".
            LasVariables.mridreserva = LasVariables.rridreserva
            LasVariables.mrfechaini = Convert.ToString(dtReserva.Rows(0)("RESFECHAINI"))
            LasVariables.mrfechafin = Convert.ToString(dtReserva.Rows(0)("RESFECHAFIN"))
            LasVariables.mrPAX = Convert.ToString(dtReserva.Rows(0)("RESPAX"))
            LasVariables.mridcliente = Convert.ToString(dtReserva.Rows(0)("RESIDCLIENTE"))
            LasVariables.mrgrupo = Convert.ToString(dtReserva.Rows(0)("RESGRUPO"))
            LasVariables.mrregimen = Convert.ToString(dtReserva.Rows(0)("RESIDTIPOCOMIDA"))
            LasVariables.mresgrupo = Convert.ToString(dtReserva.Rows(0)("RESESGRUPO"))
            LasVariables.mrpreciogrupo = Convert.ToString(dtReserva.Rows(0)("RESPRECIOGRUPO"))
            LasVariables.mrESpreciogrupo = Convert.ToString(dtReserva.Rows(0)("RESCONPRECIOGRUPO"))
            LasVariables.mrmenores = Convert.ToString(dtReserva.Rows(0)("RESMENORES"))
            LasVariables.mrobserva = Convert.ToString(dtReserva.Rows(0)("RESOBSERVACION"))
            LasVariables.mrtarjeta = Convert.ToString(dtReserva.Rows(0)("RESTARJETA"))
            LasVariables.mrfechacad = Convert.ToString(dtReserva.Rows(0)("RESCADUCUDAD"))
            LasVariables.mrCVC = Convert.ToString(dtReserva.Rows(0)("RESCVC"))
            LasVariables.mrnombre = Convert.ToString(dtReserva.Rows(0)("USNOMBRE"))
            LasVariables.mrape1 = Convert.ToString(dtReserva.Rows(0)("USAPELLIDO1"))
            LasVariables.mrape2 = Convert.ToString(dtReserva.Rows(0)("USAPELLIDO2"))
            LasVariables.mrtelef = Convert.ToString(dtReserva.Rows(0)("USTELEFONOMOVIL"))
            LasVariables.mrcorreo = Convert.ToString(dtReserva.Rows(0)("USEMAIL"))
            LasVariables.mrempresa = Convert.ToString(dtReserva.Rows(0)("USEMPRESA"))
            LasVariables.mrprocedencia = Convert.ToString(dtReserva.Rows(0)("RESPROCEDENCIA"))
            LasVariables.mrobservarest = Convert.ToString(dtReserva.Rows(0)("RESOBSERVAREST"))
            LasVariables.mrobservacoci = Convert.ToString(dtReserva.Rows(0)("RESOBSERVACOCINA"))
            LasVariables.mrobservapis = Convert.ToString(dtReserva.Rows(0)("RESOBSERVAPISOS"))
            LasVariables.mrobservamant = Convert.ToString(dtReserva.Rows(0)("RESOBSERVAMANT"))

            ' ShowDialog blocks until ModificarReserva closes, and that form reads the
            ' LasVariables values set above. The grid is reloaded only afterwards, so it shows any
            ' changes saved there. The connection r stays open until the dialog returns.
            My.Forms.ModificarReserva.ShowDialog()
            RellenaDatos()
            PintaReservas()
            Labeldrtotal.Text = "0"
            r.Close()
            TextBoxNomBus.Text = ""
            TextBoxgrresbus.Text = ""
            ' dtLimpia takes the detail grid's DataTable, and its rows are cleared so no detail
            ' from the edited reservation stays on screen. If the grid has no source, nothing is
            ' cleared.
            dtLimpia = DataGridViewgrdetalle.DataSource
            If dtLimpia IsNot Nothing Then
                dtLimpia.Rows.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares cell values with late binding. RESPAX is the booked people count, DRESPAXREAL the
    ''' real count, and chk the checked-in count. The checks run in order, so a later rule can
    ''' override an earlier colour. For example, RESPAX 4 and DRESPAXREAL 3 gives orange, RESPAX 2
    ''' and DRESPAXREAL 3 gives red, and a DRESPAXREAL of "0" is repainted black by the later check.
    ''' </summary>
    Private Sub DataGridViewgrreservas_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewgrreservas.ColumnHeaderMouseClick
        For Each row As DataGridViewRow In DataGridViewgrreservas.Rows
            If row.Cells("RESPAX").Value = row.Cells("DRESPAXREAL").Value Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Green
            End If

            If row.Cells("RESPAX").Value < row.Cells("DRESPAXREAL").Value Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Red
                row.Cells("DRESPAXREAL").Style.ForeColor = Color.White
            End If

            If row.Cells("RESPAX").Value > row.Cells("DRESPAXREAL").Value Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Orange
            End If

            If row.Cells("RESPAX").Value = row.Cells("chk").Value Then
                row.Cells("chk").Style.BackColor = Color.Green
            End If

            ' A chk value of "0" is left uncoloured. Only a partial, non-zero check-in count below
            ' RESPAX turns light coral.
            If row.Cells("chk").Value < row.Cells("RESPAX").Value And row.Cells("chk").Value <> "0" Then
                row.Cells("chk").Style.BackColor = Color.LightCoral
            End If

            If row.Cells("DRESPAXREAL").Value = "0" Then
                row.Cells("DRESPAXREAL").Style.BackColor = Color.Black
                row.Cells("DRESPAXREAL").Style.ForeColor = Color.White
            End If

            ' RESPAX turns green only when all three counts agree. For example, 3, 3 and 3
            ' matches, while 3, 3 and 2 does not.
            If row.Cells("RESPAX").Value = row.Cells("chk").Value And row.Cells("DRESPAXREAL").Value = row.Cells("chk").Value Then
                row.Cells("RESPAX").Style.BackColor = Color.Green
            End If

            ' A reservation that is checked out ("S") but not paid ("N") has both of those cells
            ' marked red.
            If row.Cells("RESCHECKOUT").Value = "S" And row.Cells("RESPAGADO").Value = "N" Then
                row.Cells("RESCHECKOUT").Style.BackColor = Color.Red
                row.Cells("RESPAGADO").Style.BackColor = Color.Red
            End If

            ' A payment value of "?" gets its own violet marking with white text.
            If row.Cells("RESPAGADO").Value = "?" Then
                row.Cells("RESPAGADO").Style.BackColor = Color.DarkViolet
                row.Cells("RESPAGADO").Style.ForeColor = Color.White
            End If

        Next
    End Sub

    ''' <summary>
    ''' Typing more than four non-space characters in the start-date search box clears
    ''' MaskedTextBoxCont, so the two search modes are not filled at once.
    ''' </summary>
    Private Sub MaskedTextBoxinibus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBoxinibus.TextChanged
        Dim l As Integer = Len(MaskedTextBoxinibus.Text.Trim)
        If Len(MaskedTextBoxinibus.Text.Trim) > 4 Then
            MaskedTextBoxCont.Text = ""
        End If
    End Sub

    Private Sub MaskedTextBoxfinbus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBoxfinbus.TextChanged
        ' Same rule for the end-date box.
        If Len(MaskedTextBoxfinbus.Text.Trim) > 4 Then
            MaskedTextBoxCont.Text = ""
        End If
    End Sub

    Private Sub MaskedTextBoxCont_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBoxCont.TextChanged
        ' This is the reverse direction. More than four characters here clears both date boxes.
        ' Each clear raises the other box's TextChanged event, but an emptied box is under the
        ' length limit, so the handlers do not clear each other in a loop.
        If Len(MaskedTextBoxCont.Text.Trim) > 4 Then
            MaskedTextBoxinibus.Text = ""
            MaskedTextBoxfinbus.Text = ""
        End If
    End Sub

End Class
