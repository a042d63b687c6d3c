Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    Private Sub DateTimePickerNRINIhd_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerNRINIhd.ValueChanged
        ' Formatting to a date-only string drops the time, so the end date is midnight of the next
        ' day.
        DateTimePickerNRFINhd.Value = CDate(DateTimePickerNRINIhd.Value.AddDays(1).ToString("dd/MM/yyyy"))
    End Sub
End Class
