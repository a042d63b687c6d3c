Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Page events of the accountant's copies (ControlFacturasGestoria): each draws the page of the
''' ControlFacturas class it inherits, without the payment line and the observations, which the
''' gestoría never fills.
''' </summary>
Public Class CClassPDFPagefacimpcog
    Inherits CClassPDFPagefacimpco

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
        PaginaSinPago(writer, Sub() MyBase.OnStartPage(writer, document))
    End Sub

End Class

Public Class CClassPDFPagefacmrfig
    Inherits CClassPDFPagefacmrfi

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
        PaginaSinPago(writer, Sub() MyBase.OnStartPage(writer, document))
    End Sub

End Class

Public Class CClassPDFPagefacSimpcog
    Inherits CClassPDFPagefacSimpco

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
        PaginaSinPago(writer, Sub() MyBase.OnStartPage(writer, document))
    End Sub

End Class

Public Class CClassPDFPagefacSimpmrfig
    Inherits CClassPDFPagefacSimpmrfi

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
        PaginaSinPago(writer, Sub() MyBase.OnStartPage(writer, document))
    End Sub

End Class

Module PaginasGestoria

    ''' <summary>
    ''' Runs the page drawing of a ControlFacturas page class with the payment amounts and the
    ''' observations emptied (they hold the last invoice printed in ControlFacturas), and with the
    ''' band where that class writes them ("Forma de pago" at y 150, observations at y 133) left
    ''' out of the page. The values are put back afterwards.
    ''' </summary>
    Sub PaginaSinPago(writer As PdfWriter, dibujaPagina As Action)
        Dim efectivo As Decimal = Efectivofac, tarjeta As Decimal = Tarjetafac
        Dim bizum As Decimal = Bizumfac, transferencia As Decimal = Transffac
        Dim observa As String = Facobserva
        Efectivofac = 0 : Tarjetafac = 0 : Bizumfac = 0 : Transffac = 0 : Facobserva = ""

        Dim cb As PdfContentByte = writer.DirectContent
        Dim pagina As Rectangle = writer.PageSize
        cb.SaveState()
        ' Clipping path: the page above y 162 and below y 125.
        cb.Rectangle(0, 162, pagina.Width, pagina.Height - 162)
        cb.Rectangle(0, 0, pagina.Width, 125)
        cb.Clip()
        cb.NewPath()
        Try
            dibujaPagina()
        Finally
            cb.RestoreState()
            Efectivofac = efectivo : Tarjetafac = tarjeta : Bizumfac = bizum : Transffac = transferencia
            Facobserva = observa
        End Try
    End Sub

End Module
