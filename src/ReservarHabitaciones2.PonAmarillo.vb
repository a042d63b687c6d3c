' Marks one code as taken across a fixed set of panels on the form: it scans each panel's direct
' child controls for one whose name has that code at characters 8 to 10. A match is colored
' LimeGreen, and the code then looks in Panel1Planta1 for a CheckBox named "CheckBoxh" or
' "CheckBoxB" plus the code. If it finds one, it enables and checks that box and turns the matched
' control Yellow. Every panel is scanned in turn even after an earlier match, and nothing is reset
' for controls that don't match, so colors and check states left by earlier calls stay in place.
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with no return type and with no Return statement, so a caller gets Nothing back,
    ''' and the method's only effect is on the form's controls.
    ''' </summary>
    Function PonAmarillo(LaHabOcup As String)

        ' The loop variable is typed Button, so every direct child of Panel1arriba1 has to be a
        ' Button or the implicit cast throws; the later panels use Control and accept any kind.
        For Each Objeto As Button In Panel1arriba1.Controls
            Dim NumHab As String = LaHabOcup
            ' Mid is 1-based and takes at most three characters, so a control named "abcdefg123"
            ' yields "123"; a name of seven characters or fewer yields "", and a name of eight or
            ' nine yields only the tail.
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            ' Exact string equality with an untrimmed argument, so "123" matches the slice "123",
            ' but a four-character argument such as "1234" can never match, and "" matches every
            ' control whose name is seven characters or shorter.
            If NumHab2 = NumHab Then
                ' Green is the fallback color: it is kept only if the CheckBox search below finds
                ' no matching name.
                Objeto.BackColor = Color.LimeGreen

                ' The CheckBox search always runs in Panel1Planta1, whatever panel the matching
                ' control sits in, and only its direct children are looked at.
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    ' For the code "123" this looks for "CheckBoxh123" or "CheckBoxB123"; the Trim
                    ' here means a padded argument like "12 " still builds "CheckBoxh12", even
                    ' though the padded form was what had to match the name slice above.
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        ' Implicit conversion relies on any control with one of these names being
                        ' a CheckBox; a control of another type with that name would make the cast
                        ' fail.
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        ' Setting Checked raises CheckedChanged only when the state actually
                        ' flips, so a box already checked by an earlier call or an earlier panel
                        ' raises no second event.
                        CheckBox1.Checked = True
                        ' Yellow overwrites the green set just above, so a matched control ends
                        ' Yellow exactly when its CheckBox exists.
                        Objeto.BackColor = Color.Yellow
                        ' Stops at the first name that fits in collection order, so if both the
                        ' "h" and "B" boxes exist only the earlier one is checked and the other is
                        ' left as it was.
                        Exit For
                    End If
                Next

                ' Only the first control in Panel1arriba1 with this code is colored; the scan
                ' still goes on to the remaining panels.
                Exit For
            End If
        Next

        ' Same matching and coloring as the block above, for Panelbarco1; a code already found in
        ' Panel1arriba1 can be found again here, and both controls get colored.
        For Each Objeto As Control In Panelbarco1.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panelbarco2 gets the same treatment; if the CheckBox was already checked by an earlier
        ' block, checking it again changes nothing, but this panel's control still turns Yellow.
        For Each Objeto As Control In Panelbarco2.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panelbarco3: only direct children are compared, so a control placed inside a nested
        ' container within this panel is never visited.
        For Each Objeto As Control In Panelbarco3.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panelbarco4 is handled the same way; the order of these blocks only decides the order in
        ' which controls are recolored, because no block depends on another's result.
        For Each Objeto As Control In Panelbarco4.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1arriba2: BackColor is set on whatever control matches, so a label or other
        ' non-button control whose name carries the code is colored too.
        For Each Objeto As Control In Panel1arriba2.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2arriba2 still sends its CheckBox search to Panel1Planta1, not to a panel of its
        ' own.
        For Each Objeto As Control In Panel2arriba2.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1dchlat: with an empty argument, the first control here with a name of seven
        ' characters or fewer matches, and the search then looks for controls named exactly
        ' "CheckBoxh" or "CheckBoxB".
        For Each Objeto As Control In Panel1dchlat.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1dchabaj2 is scanned before Panel1dchabaj; the order does not matter for the
        ' outcome, since each block reads only its own panel.
        For Each Objeto As Control In Panel1dchabaj2.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1dchabaj: the comparison is case-sensitive under VB's default binary compare, so
        ' the slice has to match the argument character for character.
        For Each Objeto As Control In Panel1dchabaj.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1izqlat: a name whose characters 8 to 10 happen to equal the code matches even if
        ' longer text follows, since only those three characters are compared.
        For Each Objeto As Control In Panel1izqlat.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1iqzabaj is handled like the others, and its matched control turns green or yellow
        ' depending on the same Panel1Planta1 lookup.
        For Each Objeto As Control In Panel1iqzabaj.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel1iqzabaj2: a checked box is also left enabled, and this method never disables or
        ' unchecks anything, for a match or a miss.
        For Each Objeto As Control In Panel1iqzabaj2.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2arriba1 follows the same rule: only the first matching control in the panel is
        ' changed, and any later ones with the same slice keep their color.
        For Each Objeto As Control In Panel2arriba1.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2dchlat: if several blocks match, Panel1Planta1 is scanned again once for each
        ' match, so the cost grows with the number of panels holding the code.
        For Each Objeto As Control In Panel2dchlat.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2dchabaj repeats the same check; the same code matching here and in a Panel1 group
        ' colors both controls.
        For Each Objeto As Control In Panel2dchabaj.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2izqlat: a panel with no controls just skips its loop body, and nothing is changed
        ' for it.
        For Each Objeto As Control In Panel2izqlat.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

        ' Panel2iqzabaj is the last panel scanned; once it finishes, every listed panel has been
        ' checked once for this code.
        For Each Objeto As Control In Panel2iqzabaj.Controls
            Dim NumHab As String = LaHabOcup
            Dim NumHab2 As String = Mid(Objeto.Name, 8, 3)
            If NumHab2 = NumHab Then
                Objeto.BackColor = Color.LimeGreen
                For Each Objeto1 As Control In Panel1Planta1.Controls
                    If Objeto1.Name = "CheckBoxh" + NumHab.Trim Or Objeto1.Name = "CheckBoxB" + NumHab.Trim Then
                        Dim CheckBox1 As CheckBox = Objeto1
                        CheckBox1.Enabled = True
                        CheckBox1.Checked = True
                        Objeto.BackColor = Color.Yellow
                        Exit For
                    End If
                Next

                Exit For
            End If
        Next

    End Function

End Class
