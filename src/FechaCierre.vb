''' <summary>
''' Asks for the date of the cash closing. Cierrediario opens it with New and ShowDialog, and on
''' OK reads InputText, the date as dd/MM/yyyy, which goes into cierre.CRRFECHACIERRE.
''' </summary>
Public Class FechaCierre

    Public InputText As String

    Private Sub FechaCierre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePickerfcierre.Value = Date.Today
    End Sub

    Private Sub PictureBoxacepfc_Click(sender As Object, e As EventArgs) Handles PictureBoxacepfc.Click
        ' A closing covers days already worked, so a future date is refused.
        If DateTimePickerfcierre.Value.Date > Date.Today Then
            MsgBox("La fecha de cierre no puede ser posterior a hoy", MsgBoxStyle.Critical)
            Exit Sub
        End If
        InputText = DateTimePickerfcierre.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub PictureBoxsalfc_Click(sender As Object, e As EventArgs) Handles PictureBoxsalfc.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
