' Marks every control tied to one three-character code across eighteen layout panels and ticks the
' check box that goes with that code. PonNavajo scans the panels one after another. In each panel
' it compares characters 8 to 10 of every control's name with the code, and only the first hit in
' a panel is handled. A hit is painted LimeGreen. Then Panel1Planta1 is searched for a check box
' named "CheckBoxh" or "CheckBoxB" followed by the trimmed code; if one is found, it is enabled
' and checked and the hit is repainted NavajoWhite. The method resets nothing first, so colors and
' checks left by earlier calls stay in place.
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LaHabOcup is compared untrimmed with each name slice, so it must equal that slice exactly.
    ''' For example, a two-character code can only match a control whose name is nine characters
    ''' long. An empty code matches any control whose name has seven or fewer characters, because
    ''' Mid returns an empty string when the start is past the end. The function never assigns a
    ''' return value, so callers receive Nothing.
    ''' </summary>
    Function PonNavajo(ByVal LaHabOcup As String)

        ' The loop variable is typed Button, so each control in Panel1arriba1 is converted to
        ' Button as it is enumerated. Unlike the loops further down, this panel is expected to
        ' hold only buttons.
        For Each c As Button In Panel1arriba1.Controls
            Dim cadena1 As String = LaHabOcup
            ' Mid is 1-based and takes up to three characters starting at the eighth. For a
            ' ten-character name ending in "205", the slice is "205"; a name shorter than ten
            ' characters gives a shorter slice.
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                ' LimeGreen is the color a hit keeps when no matching check box exists; the inner
                ' loop replaces it if one is found.
                c.BackColor = Color.LimeGreen
                ' The check box is always looked up in Panel1Planta1, whichever panel the hit came
                ' from, so every panel below shares that one set of check boxes.
                For Each j As Control In Panel1Planta1.Controls
                    ' Two spellings are accepted, with a lowercase "h" or an uppercase "B" after
                    ' "CheckBox". Trim removes surrounding spaces from the code for this lookup
                    ' only, so a code of " 12" would look for "CheckBoxh12" here, even though it
                    ' matched the untrimmed slice " 12" above.
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        ' This is an implicit conversion, so a control with either name in
                        ' Panel1Planta1 has to be a CheckBox.
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        ' Setting Checked to True raises CheckedChanged when the box was
                        ' unchecked, so any handler on that box runs during this call, before the
                        ' remaining panels are scanned.
                        CHecLib1.Checked = True
                        ' After this step, NavajoWhite means the code has a check box and
                        ' LimeGreen means it has none, which is how the two colors can be told
                        ' apart on screen.
                        c.BackColor = Color.NavajoWhite
                        ' Stops at the first of the two names found in Panel1Planta1's control
                        ' order, so at most one check box is set per hit.
                        Exit For
                    End If
                Next

                ' Only the first matching control in a panel is colored; later controls in the
                ' same panel with the same slice are left unchanged. The scan then moves on to the
                ' next panel rather than returning.
                Exit For
            End If
        Next

        ' From here on, the loop variable is typed Control, so these panels may hold any kind of
        ' control.
        For Each s As Control In Panelbarco1.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(s.Name, 8, 3)

            If cadena2 = cadena1 Then

                s.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        ' If Panel1arriba1 already produced a hit, the same check box is set a
                        ' second time here. Checked is already True, so no further CheckedChanged
                        ' is raised.
                        s.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                ' Each panel is scanned independently, so one code can leave a colored control in
                ' several panels.
                Exit For
            End If
        Next

        ' This loop and the ones that follow repeat the Panelbarco1 steps; only the container
        ' being scanned changes.
        For Each c As Control In Panelbarco2.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panelbarco3.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panelbarco4.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1arriba2 comes after the four Panelbarco panels. Because panels never influence
        ' each other, the final colors do not depend on this order.
        For Each c As Control In Panel1arriba2.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel2arriba2.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel1dchlat.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1dchabaj2 is scanned before Panel1dchabaj. As above, the result is the same in
        ' either order.
        For Each c As Control In Panel1dchabaj2.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel1dchabaj.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel1izqlat.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Note the "iqz" spelling in Panel1iqzabaj and Panel2iqzabaj, unlike the "izq" spelling in
        ' Panel1izqlat and Panel2izqlat. The names must be used exactly as they stand.
        For Each c As Control In Panel1iqzabaj.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen
                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel1iqzabaj2.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2arriba1 is scanned late, after Panel1iqzabaj2 and well after Panel2arriba2. Any
        ' hit here still resolves its check box in Panel1Planta1.
        For Each c As Control In Panel2arriba1.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Controls in Panel2dchlat whose names are shorter than eight characters give an empty
        ' slice, so they match only an empty code.
        For Each c As Control In Panel2dchlat.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel2dchabaj.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        For Each c As Control In Panel2izqlat.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2iqzabaj is the last of the eighteen panels. A code with no hit in any panel leaves
        ' every color and check box as it was.
        For Each c As Control In Panel2iqzabaj.Controls
            Dim cadena1 As String = LaHabOcup
            Dim cadena2 As String = Mid(c.Name, 8, 3)

            If cadena2 = cadena1 Then

                c.BackColor = Color.LimeGreen

                For Each j As Control In Panel1Planta1.Controls
                    If j.Name = "CheckBoxh" + cadena1.Trim Or j.Name = "CheckBoxB" + cadena1.Trim Then
                        Dim CHecLib1 As CheckBox = j
                        CHecLib1.Enabled = True
                        CHecLib1.Checked = True
                        c.BackColor = Color.NavajoWhite
                        Exit For
                    End If
                Next

                ' After this final Exit For, the function falls through to its end, having changed
                ' only colors, Enabled and Checked.
                Exit For
            End If
        Next


    End Function

End Class
