' Shows the audit trail of one restaurant reservation in a read-only grid. On load, the
' reservation id held in VerTrazasRt is used to query the traces, joined with reservation, action,
' meal, dining room and employee data. The grid columns are then labelled by position, and the
' meal name is replaced by a fixed label for known meal codes. The form disposes itself when it
' closes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing
Public Class TrazasReserva

    Private Sub TrazasReserva_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The label shows the same VerTrazasRt value that filters the query below, so the caption
        ' and the rows always refer to one reservation.
        Labelresrttz.Text = VerTrazasRt

        Dim Conexionmostrar As New SqlConnection(CadenaConexionPrivaviaH)
        Conexionmostrar.Open()
        If Conexionmostrar.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The column order here fixes the grid indexes 0 to 12 used below. Because every join is
        ' an inner join, a trace with no matching action, meal type, dining room or employee is
        ' left out. TZDONDE = 1 keeps only traces linked to restaurant reservations.
        Dim MostrarRt = "SELECT RESRID,RESRPAX,RESRNOMBRECOMPLETO,RESRFECHARES,RESRHORA,TCONOMBRE,COMNOMBRE
        ,RESRTESTADO,TZFECHA,TTZACCION,TZOBSERVACION,EMUSUARIO,RESRTIPOCOMIDA
        FROM trazas 
        inner join SHERCOGESTIONHOTEL.dbo.RESERVASREST on RESRID = TZRESERVA and TZDONDE = 1
        inner join TIPOTRAZA on TZIDACCION = TTZID
        inner join TIPOCOMIDA on RESRTIPOCOMIDA = TCOID   
        inner join COMEDORES on RESRTIDCOMEDOR = COMID
        inner join EMPLEADOS on EMID = TZEMPLEADO
        where RESRID = @resrid "
        Dim cmd As New SqlCommand(MostrarRt, Conexionmostrar)
        ' When VerTrazasRt is Nothing, an empty string is bound instead, so the parameter always
        ' has a value.
        cmd.Parameters.AddWithValue("@resrid", If(VerTrazasRt, ""))
        Dim da As New SqlDataAdapter(cmd)
        Dim ds As New DataTable()
        Try
            da.Fill(ds)
        Catch ex As Exception
            Conexionmostrar.Close()
            MsgBox("No se ha podido mostrar las trazas", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewgrrtactz.DataSource = ds
        ' Index 7 (RESRTESTADO) and index 12 (RESRTIPOCOMIDA) are hidden. Index 12 is still read
        ' by the loop below.
        DataGridViewgrrtactz.Columns(0).HeaderText = "Nº Res"
        DataGridViewgrrtactz.Columns(0).Width = 50
        DataGridViewgrrtactz.Columns(1).HeaderText = "Pax"
        DataGridViewgrrtactz.Columns(1).Width = 50
        DataGridViewgrrtactz.Columns(2).HeaderText = "Nombre"
        DataGridViewgrrtactz.Columns(2).Width = 200
        DataGridViewgrrtactz.Columns(3).HeaderText = "Fecha"
        DataGridViewgrrtactz.Columns(3).Width = 80
        DataGridViewgrrtactz.Columns(4).HeaderText = "Hora"
        DataGridViewgrrtactz.Columns(4).Width = 60
        DataGridViewgrrtactz.Columns(5).HeaderText = "Servicio"
        DataGridViewgrrtactz.Columns(5).Width = 120
        DataGridViewgrrtactz.Columns(6).HeaderText = "Comedor"
        DataGridViewgrrtactz.Columns(6).Width = 120
        DataGridViewgrrtactz.Columns(7).Visible = False
        DataGridViewgrrtactz.Columns(8).HeaderText = "Fecha Acc"
        DataGridViewgrrtactz.Columns(8).Width = 110
        DataGridViewgrrtactz.Columns(9).HeaderText = "Modificación"
        DataGridViewgrrtactz.Columns(9).Width = 150
        DataGridViewgrrtactz.Columns(10).HeaderText = "Observación"
        DataGridViewgrrtactz.Columns(10).Width = 450
        DataGridViewgrrtactz.Columns(11).HeaderText = "Usuario"
        DataGridViewgrrtactz.Columns(11).Width = 120
        DataGridViewgrrtactz.Columns(12).Visible = False
        ' The rows now live in the DataTable, so the grid no longer needs the connection.
        Conexionmostrar.Close()
        ' Poner el tipo de comida en castellano
        For Each row As DataGridViewRow In DataGridViewgrrtactz.Rows
            ' Rows whose code is not listed, or is null, keep the name from the TIPOCOMIDA join.
            ' For example, code 10 shows "Merienda".
            If Not row.Cells("RESRTIPOCOMIDA").Value Is DBNull.Value Then
                Select Case row.Cells("RESRTIPOCOMIDA").Value
                    Case "1"
                        row.Cells("TCONOMBRE").Value = "Comida"
                    Case "2"
                        row.Cells("TCONOMBRE").Value = "Cena"
                    Case "3"
                        row.Cells("TCONOMBRE").Value = "Desayuno"
                    Case "10"
                        row.Cells("TCONOMBRE").Value = "Merienda"
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disposing here releases the form and its grid as soon as closing begins.
    ''' </summary>
    Private Sub TrazasReserva_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
