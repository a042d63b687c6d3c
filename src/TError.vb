''' <summary>
''' One error found while importing guests from Excel: the error grid (DataGridViewexcelres) binds the list, and the
''' error workbook takes its header from the grid, so TipError is a property.
''' </summary>
Public Class TError
    Public Property TipError As String
End Class
