' Event handlers for a guest-entry form, plus Excel row checks. Clicking one image clears every
' input, resets the ID type to DNI and swaps which save image is visible. Another closes the form
' after removing buttons labelled "Gestión de Huéspedes" from the main form's button panel.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        TextBoxahdni2.Text = ""

        ' TextBoxahdni2 is cleared first, so copying it here leaves both ID boxes empty.
        TextBoxahdni1.Text = TextBoxahdni2.Text
        TextBoxahnom.Text = ""
        TextBoxahape1.Text = ""
        TextBoxahape2.Text = ""
        TextBoxahemp.Text = ""
        TextBoxahcalle.Text = ""
        TextBoxahcp.Text = ""
        TextBoxahloc.Text = ""
        TextBoxahprov.Text = ""
        TextBoxahtelef.Text = ""
        TextBoxahemail.Text = ""
        TextBoxahobserva.Text = ""
        TextBoxahemail.Text = ""
        TextBoxahemail.Text = ""
        ComboBoxahtipodni.Text = "DNI"
        MaskedTextBoxahnac.Text = ""
        TextBoxIDESP.Text = ""
        ' Showing PictureBoxahguarda while hiding PictureBoxGUACLI sets the form up for a new
        ' entry.
        PictureBoxahguarda.Visible = True
        PictureBoxGUACLI.Visible = False

    End Sub

    Private Sub MaskedTextBoxahnac_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxahnac.Click
        ' Puts the caret at the start of the mask, so typing fills the date from its first
        ' position.
        MaskedTextBoxahnac.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxahnac_GotFocus(sender As Object, e As EventArgs) Handles MaskedTextBoxahnac.GotFocus
        MaskedTextBoxahnac.SelectionStart = 0
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        For Each ctrniv2 As Control In Principal.FlowLayoutBotones.Controls
            ' Buttons are matched only by their displayed text.
            If ctrniv2.Text = "Gestión de Huéspedes" Then
                ctrniv2.Dispose()
            End If
        Next
        Me.Close()

    End Sub
    ' Function to check if a row is empty
    Function IsRowEmpty(row As Excel.Range) As Boolean
        For Each cell As Excel.Range In row.Cells
            If Not IsNothing(cell.Value2) Then
                ' If any cell in the row has a value, return False
                Return False
            End If
        Next
        ' If all cells are empty, return True
        Return True
    End Function
    ''' <summary>
    ''' Only columns 1 and 3 are tested, and whitespace counts as empty. For example, " " in column
    ''' 1 and nothing in column 3 returns True, even if column 2 holds data.
    ''' </summary>
    Function IsRowEmptyfilas(row As Integer, sheet As Excel.Worksheet) As Boolean
        Dim cell1Value As Object = sheet.Cells(row, 1).Value
        Dim cell3Value As Object = sheet.Cells(row, 3).Value

        If (IsNothing(cell1Value) OrElse cell1Value.ToString.Trim = "") AndAlso
           (IsNothing(cell3Value) OrElse cell3Value.ToString.Trim = "") Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
