''' <summary>
''' Credit-card number check of NuevaReserva2 and ModificarReserva (the card MaskedTextBox text without spaces).
''' </summary>
Public Class ControlTarjetas

    ''' <summary>True for 13 to 19 digits whose Luhn check digit is right.</summary>
    Public Shared Function ValidarTarjetaCredito(numero As String) As Boolean
        If numero Is Nothing OrElse numero.Length < 13 OrElse numero.Length > 19 Then Return False
        Dim suma As Integer = 0
        Dim doble As Boolean = False
        For i As Integer = numero.Length - 1 To 0 Step -1
            If numero(i) < "0"c OrElse numero(i) > "9"c Then Return False
            Dim cifra As Integer = AscW(numero(i)) - AscW("0"c)
            If doble Then
                cifra *= 2
                If cifra > 9 Then cifra -= 9
            End If
            suma += cifra
            doble = Not doble
        Next
        Return suma Mod 10 = 0
    End Function

End Class
