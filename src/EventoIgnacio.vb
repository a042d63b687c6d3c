''' <summary>
''' Opened only by Principal.FerrazToolStripMenuItem_Click, whose menu item is declared but never
''' created, so nothing reaches it. It holds just what that handler uses: the Name it checks and a
''' caption for the tab button.
''' </summary>
Public Class EventoIgnacio
    Inherits Form

    Public Sub New()
        Name = "EventoIgnacio"
        Text = "Evento Ignacio"
    End Sub
End Class
