' Lets this form close whenever its Closing event is raised.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Environment
Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    Private Sub VerHabitaDisp_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clearing Cancel undoes a cancel set by any earlier handler of the same event.
        e.Cancel = False
    End Sub

End Class
