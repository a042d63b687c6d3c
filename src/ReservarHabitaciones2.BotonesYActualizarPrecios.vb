' Lets staff open the room viewer from room buttons and save edited nightly prices from a grid.
' Each room button stores its own caption in the shared VerHabitaNum and then opens the
' VerHabitacion dialog modally, so the dialog can read which room was clicked. The PictureBox2
' handler writes the price of each selected grid row back to DETALLERESERVAS. For every changed
' row it adds a trazas record with the old and new price. All rows go through one transaction, so
' either every selected price and its trace is saved or none is.
Imports System.Data.SqlClient

Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

#Region "Botones"
    ''' <summary>
    ''' Every room button handler has this same body. sender.text is late-bound, so it compiles only
    ''' with Option Strict Off. The caption must be assigned before ShowDialog, because the dialog
    ''' runs modally and reads VerHabitaNum while it is open.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba1_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel1arriba2_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel1dchlat_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel1iqzabaj_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel1iqzabaj2_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel1dchabaj2_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel1dchabaj_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel1izqlat_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel2abajoextraiqz_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2abajoextradch_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel2arriba1_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2arriba2_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2dchlat_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2iqzabaj_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel2dchabaj_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel2izqlat_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub
    Private Sub botonHabitacionPanel2barco1_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2barco2_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2barco3_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub
    Private Sub botonHabitacionPanel2barco4_Click(sender As Object, e As EventArgs)

        VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Saves the prices now shown in the selected grid rows and logs each change. The new price is
    ''' taken from the grid cell, and the old price is read from the database.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Moves focus to the grid so that a cell still being edited is committed before its row's
        ' values are read.
        DataGridViewrhhabitas.Select()
        Dim CuantosSeleccionados As Integer = 0


        For Each fila As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
            CuantosSeleccionados = CuantosSeleccionados + 1

        Next

        ' With no rows selected the handler stops before it opens any connection.
        If CuantosSeleccionados = 0 Then
            MsgBox("Nada seleccionado que actualizar")
            Exit Sub
        End If

        Using cn As New SqlConnection(CadenaConexionPrivaviaH)
            ' Connection failures raised as SqlException are swallowed here. The state check below
            ' then reports the failure and exits.
            Try
                cn.Open()
            Catch ex As SqlException
            End Try
            If cn.State <> ConnectionState.Open Then
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' One transaction covers every UPDATE and INSERT. Each command has to receive tran,
            ' because SQL Server rejects commands on a connection that has a pending transaction
            ' unless the command is enlisted in it.
            Using tran = cn.BeginTransaction()
                Try

                    For Each fila As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
                        ' These casts run inside the Try. An empty (DBNull) cell throws, which
                        ' rolls back every row already processed.
                        Dim idDet As Integer = CInt(fila.Cells("DRESID").Value)
                        Dim precio As Decimal = CDec(fila.Cells("DRESPRECIO").Value)
                        Dim resId As Integer = CInt(fila.Cells("DRESIDRESERVA").Value)
                        Dim hab As String = fila.Cells("DRESHABITACION").Value.ToString()
                        ' Keeps only the first ten characters of the date text. This is the date
                        ' part when the culture's short date is ten characters long, such as
                        ' dd/MM/yyyy.
                        Dim fstr As String = Mid(fila.Cells("DRESFECHA").Value.ToString(), 1, 10)
                        Dim old As Decimal
                        ' The stored price has to be read before the UPDATE below. Otherwise this
                        ' query would return the new value and the trace would show the same price
                        ' on both sides. A NULL price makes CDec throw, which triggers the
                        ' rollback.
                        Using s As New SqlCommand("SELECT DRESPRECIO FROM DETALLERESERVAS WHERE DRESID = @idDet", cn, tran)
                            s.Parameters.AddWithValue("@idDet", idDet)
                            old = CDec(s.ExecuteScalar())
                        End Using


                        Using cmd = New SqlCommand("UPDATE DETALLERESERVAS 
                         SET DRESPRECIO = @nuevo 
                         WHERE DRESID = @idDet", cn, tran)
                            cmd.Parameters.AddWithValue("@nuevo", precio)
                            cmd.Parameters.AddWithValue("@idDet", idDet)
                            cmd.ExecuteNonQuery()
                        End Using
                        ' Writes one audit row per updated detail. It records the current time,
                        ' the active user, the reservation, the room, the fixed action code and a
                        ' readable description.
                        Using cmd = New SqlCommand("INSERT INTO trazas
                         (TZFECHA, TZEMPLEADO, TZRESERVA, TZIDACCION, TZOBSERVACION, TZHABITACION)
                         VALUES
                         (@fecha, @usuario, @reserva, @accion, @obs, @hab)", cn, tran)
                            cmd.Parameters.AddWithValue("@fecha", Date.Now)
                            cmd.Parameters.AddWithValue("@usuario", UsuarioActivo)
                            cmd.Parameters.AddWithValue("@reserva", resId)
                            cmd.Parameters.AddWithValue("@accion", 37)
                            cmd.Parameters.AddWithValue("@obs",
                                $"Precio habitación {hab} reserva {resId}: {old:C} → {precio:C} del dia {fstr}")
                            cmd.Parameters.AddWithValue("@hab", hab)
                            cmd.ExecuteNonQuery()
                        End Using

                    Next
                    ' Commits only after every selected row has been updated and traced.
                    tran.Commit()

                    MsgBox("Precios cambiados y trazados con éxito",
                       MsgBoxStyle.Information)
                Catch ex As Exception

                    ' Rollback undoes all updates and traces from this click, so the database
                    ' keeps its earlier prices even though the grid still shows the edited values.
                    tran.Rollback()

                    MsgBox("Error al actualizar precios o generar trazas:" & vbCrLf & ex.Message,
                       MsgBoxStyle.Critical)

                End Try
            End Using
        End Using
    End Sub

End Class
