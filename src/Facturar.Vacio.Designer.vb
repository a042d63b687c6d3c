Partial Class Facturar
    Inherits System.Windows.Forms.Form

End Class
