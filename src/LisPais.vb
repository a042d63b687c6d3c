''' <summary>
''' A country of the country list (PAISESALFA) in AgregarHuespedes.
''' </summary>
Public Class LisPais
End Class
