Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    Private Sub DateTimePickerNRINIhd_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerNRINIhd.ValueChanged
        ' Taking the date part drops the time, so the end date is midnight of the next
        ' day.
        DateTimePickerNRFINhd.Value = DateTimePickerNRINIhd.Value.AddDays(1).Date
    End Sub
End Class
