''' <summary>
''' Controls and layout are built by InitializeComponent in the designer partial.
''' </summary>
Public Class ControlBloqueadas

    Private Sub ControlBloqueadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
