' Keystroke filters keep the two ID text boxes to letters, digits and control keys, and a separate
' function checks an ID string against two fixed shapes. The combo handlers store the chosen
' relationship, province and municipality codes in fields the rest of the form shares. Picking a
' province reloads the municipality list from the MUNICIPIOS table, so a municipality can be
' chosen only after a province. Any selection at index 0 or below falls back to a fixed default
' code.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Security
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.RegularExpressions
Imports iTextSharp.text  'libreria itextsharp.text
'libreria itextsharp.text.pdf
Imports iTextSharp.text.pdf
Imports System.Data
Imports System.Data.Common

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control characters pass through so Backspace and similar keys keep working; any other
    ''' non-alphanumeric key is swallowed.
    ''' </summary>
    Private Sub TextBoxahdni1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxahdni1.KeyPress
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxahdni2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxahdni2.KeyPress
        If Not Char.IsLetterOrDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        VerIDESP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Accepts exactly nine characters: "ABC123456" matches the first pattern and "X12345678" the
    ''' second. Lowercase "abc123456" fails because the patterns are case-sensitive.
    ''' </summary>
    Public Function EsIDESPValido(idesp As String) As Boolean
        ' Validar que el ID no sea nulo o vacío
        If String.IsNullOrEmpty(idesp) Then
            Return False
        End If

        ' Patrones de expresión regular
        Dim idespPATTERN1 As String = "^[A-Z]{3}[0-9]{6}$" ' Primer patrón: 3 letras + 6 números
        Dim idespPATTERN2 As String = "^[A-Z]{1}[0-9]{8}$" ' Segundo patrón: 1 letra + 8 números

        ' Crear objetos Regex para cada patrón
        Dim regex1 As New Regex(idespPATTERN1)
        Dim regex2 As New Regex(idespPATTERN2)

        ' Validar el ID con ambos patrones usando IsMatch
        Return regex1.IsMatch(idesp) OrElse regex2.IsMatch(idesp)
    End Function

    Private Sub ComboBoxparent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxparent.SelectedIndexChanged
        ' Both index 0 and no selection (-1) store "00".
        If ComboBoxparent.SelectedIndex > 0 Then
            PARENTESCO = (ComboBoxparent.SelectedValue).ToString
        Else
            PARENTESCO = "00"
        End If
    End Sub

    Private Sub ComboBoxahprov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxahprov.SelectedIndexChanged
        ' As with the relationship combo, index 0 or no selection falls back to the default
        ' province code below.
        If ComboBoxahprov.SelectedIndex > 0 Then
            provselec = (ComboBoxahprov.SelectedValue)
        Else
            provselec = "02" 'ALBACETE
        End If
        Dim Conmuni As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Conmuni.Open()
        If Conmuni.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' FORMAT zero-pads the codes, so province 2 compares as "02" with @prov. Codigomunp joins
        ' province 2 and municipality 1 into "02001".
        Dim comando As New SqlCommand("SELECT distinct FORMAT(MPCODPROV, '00') AS MPCODPROV
        ,FORMAT(MPCODMUCIP, '000') AS MPCODMUCIP
	    ,FORMAT(MPCODPROV, '00') + FORMAT(MPCODMUCIP, '000') AS Codigomunp
        ,MPMUNICIPIO
        FROM SHERCOGESTIONHOTEL.dbo.MUNICIPIOS WHERE FORMAT(MPCODPROV, '00') = @prov", Conmuni)
        ' A Nothing province code is sent as an empty string, which matches no padded province.
        comando.Parameters.AddWithValue("@prov", If(CStr(provselec), ""))
        Dim adaptor As New SqlDataAdapter(comando)
        Dim dtaMuni As New DataTable

        comando.CommandTimeout = 100 ' Tiempo de espera de 100 segundos
        Try
            adaptor.Fill(dtaMuni)
        Catch ex As Exception
            MsgBox("No se ha podido meter los municipios" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Conmuni.Close()
            Return
        End Try

        With ComboBoxahmun
            .DataSource = dtaMuni
            .DisplayMember = "MPMUNICIPIO"
            .ValueMember = "Codigomunp"
            ' Clearing the text leaves no municipality shown until the user picks one.
            .Text = ""
        End With
        Conmuni.Close()
    End Sub

    Private Sub ComboBoxahmun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxahmun.SelectedIndexChanged
        ' Index 0 or no selection stores the default "001".
        If ComboBoxahmun.SelectedIndex > 0 Then
            Munselec = (ComboBoxahmun.SelectedValue)
        Else
            Munselec = "001" 'ALBACETE
        End If
    End Sub

End Class
