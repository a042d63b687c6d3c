''' <summary>
''' Only the designer-generated layout exists; this part adds no behaviour.
''' </summary>
Public Class ReservarPorTipoHab

End Class
