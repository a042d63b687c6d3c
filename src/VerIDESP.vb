''' <summary>
''' Help for the IDESP box of AgregarHuespedes: a sample document (the resource MuestraSoperte)
''' showing where the support number is printed.
''' </summary>
Public Class VerIDESP

    Private Sub PictureBoxidsal_Click(sender As Object, e As EventArgs) Handles PictureBoxidsal.Click
        Me.Close()
    End Sub
End Class
