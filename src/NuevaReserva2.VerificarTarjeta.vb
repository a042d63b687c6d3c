' Validates the card number and MM/YY expiry from the masked boxes when Button2 is clicked. The
' number is checked by ControlTarjetas.ValidarTarjetaCredito first, and the expiry is checked only
' if the number passes. The two picture boxes are switched as a pair to show the result. An empty
' card box does nothing.
Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim TARJETA As String
        Dim MES_AÑO_CADUCIDAD As String

        ' Mask spaces are removed so the validator sees digits only.
        TARJETA = Replace(MaskedTextBox2.Text, " ", "")

        ' For example, "03/27" becomes "0327", which gives month 3 and year "27".
        MES_AÑO_CADUCIDAD = Replace(MaskedTextBox1.Text, "/", "")
        MES_AÑO_CADUCIDAD = Replace(MES_AÑO_CADUCIDAD, " ", "")


        If Len(TARJETA) > 0 Then


            If ControlTarjetas.ValidarTarjetaCredito(TARJETA) = True Then

            Else
                MsgBox("La tarjeta de crédito no es válida.")


                PictureBoxtno.Visible = True
                PictureBoxtok.Visible = False

                Exit Sub

            End If


            If Len(MES_AÑO_CADUCIDAD) < 4 Then
                MsgBox("Falta la Fecha caducidad de la tarjeta")
                MaskedTextBox1.Select()
                Exit Sub
            Else

                Dim MES As Integer
                Dim AÑO_CADUCIDAD As String


                MES = Mid(MES_AÑO_CADUCIDAD, 1, 2)
                AÑO_CADUCIDAD = Mid(MES_AÑO_CADUCIDAD, 3, 2)

                If MES < 1 Or MES > 12 Then
                    MsgBox("Fecha caducidad de la tarjeta no valida")
                    MaskedTextBox1.Text = ""
                    Exit Sub
                End If

                ' Two-digit strings compare in numeric order, so any year earlier than the current
                ' year's last two digits is rejected.
                If AÑO_CADUCIDAD < Mid(Year(Now), 3, 2) Then
                    MsgBox("Fecha caducidad de la tarjeta no valida")
                    MaskedTextBox1.Text = ""
                    Exit Sub
                End If

                If AÑO_CADUCIDAD = Mid(Year(Now), 3, 2) Then
                    ' In the current year the card stays valid through its expiry month, so only
                    ' earlier months fail.
                    If MES < Mid(Month(Now), 1, 2) Then
                        MsgBox("Fecha caducidad de la tarjeta no valida")
                        MaskedTextBox1.Text = ""
                        Exit Sub
                    End If
                End If

                PictureBoxtno.Visible = False
                PictureBoxtok.Visible = True


            End If


        End If

    End Sub


End Class
