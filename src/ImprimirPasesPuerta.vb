''' <summary>
''' Grid is read-only; users cannot add, delete or edit rows.
''' </summary>
Public Class ImprimirPasesPuerta
    Private Sub PictureBoxAsigTra_Click(sender As Object, e As EventArgs) Handles PictureBoxAsigTra.Click
    End Sub

    ''' <summary>
    ''' Door icon in the top-right panel closes this screen.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        MyBase.Dispose()
        Close()
    End Sub
End Class
