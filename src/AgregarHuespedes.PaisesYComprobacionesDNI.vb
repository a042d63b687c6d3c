' Fills the guest form's country list from the PAISESALFA table and keeps PaisAlfa in step with
' the chosen country. The chosen country also decides whether province and municipality are picked
' from combo boxes or typed into text boxes. On Shown, the countries are loaded into dtPaises
' first and then copied into ComboBoxahpais, which preselects Spain. Selecting an item fires the
' change handler, which looks the shown name back up in dtPaises. The two Comprueba functions
' compute the Spanish check letter by reducing the digits mod 23 and indexing a 23-letter table,
' and CompruebaNIF first maps a leading X, Y or Z to 0, 1 or 2.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form


    '------------------------NAC-----------------------------------------------------------

    ' Método para cargar los países desde la base de datos
    Private Sub CargarPaisesDesdeBD()
        ' The connection is closed in Finally whether or not the query fails; on error the message
        ' is shown and dtPaises keeps whatever rows Fill added, so the combo may end up empty with
        ' no country preselected.
        Dim cn As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Try
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand(
            "SELECT PALFA3, PNOMBRE 
             FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA]
             ORDER BY PNOMBRE",
            cn)
            Dim da As New SqlClient.SqlDataAdapter(cmd)

            ' Obtener todos los países y poblar el DataTable
            da.Fill(dtPaises)

        Catch ex As Exception
            MessageBox.Show("Error cargando países: " & ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ' Se ejecuta cuando el formulario se abre
    Private Sub AgregarHuespedes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Order matters: the combo is filled from dtPaises, so the table must be loaded first, and
        ' firstLoadCompleted is set only after both steps.
        CargarPaisesDesdeBD()
        InicializarComboBoxahpais()
        firstLoadCompleted = True
    End Sub

    ' Método para inicializar el ComboBoxahpais con los nombres de países y valor de PALFA3
    Private Sub InicializarComboBoxahpais()
        ' Agregar todos los países al ComboBoxahpais con el PALFA3
        ComboBoxahpais.Items.Clear()
        For Each row As DataRow In dtPaises.Rows
            ' Each item is an anonymous object, so its Nombre and Codigo properties are read later
            ' through reflection rather than a typed cast.
            Dim pais = New With {.Nombre = row("PNOMBRE").ToString(), .Codigo = row("PALFA3").ToString()}
            ComboBoxahpais.Items.Add(pais) ' Añadir al ComboBoxahpais
        Next

        ' Establecer 'Nombre' como el texto a mostrar en el ComboBoxahpais
        ComboBoxahpais.DisplayMember = "Nombre"

        ' Establecer 'Codigo' como el valor del ComboBoxahpais
        ComboBoxahpais.ValueMember = "Codigo"

        ' Buscar el índice de España usando un bucle para encontrar 'España'
        Dim i As Integer = 0
        While i <= ComboBoxahpais.Items.Count - 1
            Dim item As Object = ComboBoxahpais.Items(i)
            Dim nombre As String = item.GetType().GetProperty("Nombre").GetValue(item).ToString()
            If String.Equals(nombre, "España", StringComparison.CurrentCultureIgnoreCase) Then
                ' Setting SelectedIndex raises SelectedIndexChanged at once, which already sets
                ' PaisAlfa and the province and municipality controls; the next line then assigns
                ' the item's own code. If no name matches España, nothing is selected and PaisAlfa
                ' is left unchanged.
                ComboBoxahpais.SelectedIndex = i
                PaisAlfa = item.GetType().GetProperty("Codigo").GetValue(item).ToString()
                Exit While
            End If
            i += 1
        End While

        ComboBoxahpais.DroppedDown = False
        ' Closes the list and puts the caret after the shown name with no text highlighted.
        ComboBoxahpais.SelectionStart = ComboBoxahpais.Text.Length
        ComboBoxahpais.SelectionLength = 0
        ComboBoxahpais.Focus()
    End Sub

    Private Sub ComboBoxahpais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxahpais.SelectedIndexChanged
        Dim nombrePais As String = ComboBoxahpais.Text.Trim()
        If String.IsNullOrEmpty(nombrePais) Then Exit Sub
        ' Single quotes are doubled so a name containing an apostrophe can't break the
        ' DataTable.Select filter expression; the lookup is by display name and takes the first
        ' matching row.
        Dim safeName As String = nombrePais.Replace("'", "''")
        Dim rows() As DataRow = dtPaises.Select($"PNOMBRE = '{safeName}'")
        If rows.Length > 0 Then
            Dim codigoPais As String = rows(0)("PALFA3").ToString().Trim()
            ' The new guest is saved with the code of the country chosen.
            PaisAlfa = codigoPais
            ' ESP shows the combo boxes for province and municipality; any other code shows
            ' free-text boxes instead. If no row matches, visibility and PaisAlfa stay as they
            ' were.
            If String.Equals(codigoPais, "ESP", StringComparison.OrdinalIgnoreCase) Then
                ComboBoxahprov.Visible = True
                TextBoxahprov.Visible = False
                ComboBoxahmun.Visible = True
                TextBoxahloc.Visible = False
            Else
                ComboBoxahprov.Visible = False
                TextBoxahprov.Visible = True
                ComboBoxahmun.Visible = False
                TextBoxahloc.Visible = True
            End If
        Else
        End If
        ComboBoxahpais.DroppedDown = False
        ComboBoxahpais.SelectionStart = ComboBoxahpais.Text.Length
        ComboBoxahpais.SelectionLength = 0
    End Sub

    '---------------------ComprobacionesDNIs-------------------------------------------------------
    Function CompruebaDNI(ByVal strA As String) As String
        strA = strA.ToUpper

        Select Case Len(strA)
            Case 0
            Case Else
                Dim sResultado As String = ""
                ' Every non-digit is dropped, so letters and separators in the input are ignored;
                ' an empty input skips all of this and the function returns Nothing.
                For i As Integer = 1 To Len(strA)
                    If InStr("0123456789", Mid(strA, i, 1)) Then sResultado = (sResultado & Mid(strA, i, 1))
                Next
                strA = sResultado
                Dim iSuma As Double = 0
                Dim iResto As Double = 0
                Dim iCociente As Double = Val(strA)

                ' Sums the base-24 digits of the number; since 24 leaves 1 when divided by 23, the
                ' sum has the same remainder mod 23 as the number itself.
                Do
                    iResto = Int(iCociente / 24)
                    Dim iProv As Double = iCociente - (24 * iResto)
                    iSuma = iSuma + iProv
                    iCociente = iResto
                Loop Until iResto = 0

                iCociente = Int(iSuma / 23)
                iResto = iSuma - (23 * iCociente)

                ' The remainder 0 to 22 picks one letter; for 12345678 the remainder is 14, giving
                ' Z and the result 12345678Z.
                CompruebaDNI = Trim(strA) & Mid("TRWAGMYFPDXBNJZSQVHLCKE", iResto + 1, 1)
        End Select
    End Function
    'Funcion para comprobar y generar letra de nif correcto
    Function CompruebaNIF(ByVal strA As String) As String
        strA = strA.ToUpper
        Dim strOriginal As String = strA

        Select Case Len(strA)
            Case 0

            Case Else

                Dim sResultado As String = ""
                ' NIE prefixes X, Y and Z become 0, 1 and 2 for the calculation only; any other
                ' leading letter jumps to the end and the function returns Nothing.
                If Not IsNumeric(Mid(strA, 1, 1)) Then
                    Select Case Mid(strA, 1, 1)
                        Case "X" : strA = Replace(strA, "X", "0", 1, 1)
                        Case "Y" : strA = Replace(strA, "Y", "1", 1, 1)
                        Case "Z" : strA = Replace(strA, "Z", "2", 1, 1)
                        Case Else : GoTo tretre
                    End Select
                End If
                For i As Integer = 1 To Len(strA)
                    If InStr("0123456789", Mid(strA, i, 1)) Then sResultado = (sResultado & Mid(strA, i, 1))
                Next

                strA = sResultado
                Dim iSuma As Double = 0
                Dim iResto As Double = 0
                Dim iCociente As Double = Val(strA)

                Do
                    iResto = Int(iCociente / 24)
                    Dim iProv As Double = iCociente - (24 * iResto)
                    iSuma = iSuma + iProv
                    iCociente = iResto
                Loop Until iResto = 0

                iCociente = Int(iSuma / 23)
                iResto = iSuma - (23 * iCociente)

                ' The first eight characters of the uppercased original input are kept, so the
                ' prefix letter survives: X1234567 is computed as 01234567, remainder 19, giving
                ' X1234567L.
                CompruebaNIF = Mid(strOriginal, 1, 8) & Mid("TRWAGMYFPDXBNJZSQVHLCKE", iResto + 1, 1)

        End Select
tretre:
    End Function


End Class
