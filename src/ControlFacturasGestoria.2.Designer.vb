Partial Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form

End Class
