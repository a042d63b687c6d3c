' Repaints the button grid of this form: every Button sitting directly in any of eighteen named
' panels is turned LightGray if its back colour is LimeGreen, LightGray or Violet. Buttons in any
' other colour keep it. Each button is judged only by its own current BackColor, so panel order
' does not change the outcome, and a second call changes nothing further.
Imports System.Data.OleDb
Imports System.Management
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Works only on the colours earlier code has already painted onto the buttons; the sole effect
    ''' is the BackColor writes in the loops below.
    ''' </summary>
    Function TodoAGris() As String


        ' Only the panel's direct children are visited, so a button placed inside a nested
        ' container within a panel is never reached and keeps its colour.
        For Each tbGroup1 As Control In Panelbarco1.Controls
            ' TypeOf also accepts classes derived from Button; labels, text boxes and other
            ' controls in the panel are skipped untouched.
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                ' Color equality compares the colour's name and kind as well as its ARGB value. A
                ' button painted with Color.FromArgb(50, 205, 50) has LimeGreen's ARGB but fails
                ' this test and stays as it is. A button in Red, or any colour outside these
                ' three, is also left alone. Or evaluates all three comparisons, which has no side
                ' effects here.
                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    ' Because LightGray is one of the matched colours, an already grey button is
                    ' written the same value again, so there is no visible change.
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' The same test is repeated for each panel by name. A button panel added to the form is
        ' only reset if it gets its own loop here.
        For Each tbGroup1 As Control In Panelbarco2.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panelbarco3.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panelbarco4.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' From here the loops cover the panels whose names begin with Panel1, grouped by their
        ' arriba, dch and izq suffixes.
        For Each tbGroup1 As Control In Panel1arriba1.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel1arriba2.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel1dchlat.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel1dchabaj2.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' Panel1dchabaj and Panel1dchabaj2 are separate containers, so both need their own loop to
        ' reset every button on that side.
        For Each tbGroup1 As Control In Panel1dchabaj.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel1izqlat.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' The iqzabaj spelling here must match the panel field names exactly, or the code will not
        ' compile.
        For Each tbGroup1 As Control In Panel1iqzabaj.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel1iqzabaj2.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' The Panel2 group has six panels, two fewer than the Panel1 group; no panels named
        ' Panel2dchabaj2 or Panel2iqzabaj2 are visited.
        For Each tbGroup1 As Control In Panel2arriba1.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel2arriba2.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel2dchlat.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel2dchabaj.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        For Each tbGroup1 As Control In Panel2izqlat.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next
        ' This is the last panel visited. After it, every matching button in all eighteen panels
        ' shows LightGray.
        For Each tbGroup1 As Control In Panel2iqzabaj.Controls
            If TypeOf tbGroup1 Is Button Then

                Dim Boton As Button = tbGroup1

                If tbGroup1.BackColor = Color.LimeGreen Or tbGroup1.BackColor = Color.LightGray Or tbGroup1.BackColor = Color.Violet Then
                    tbGroup1.BackColor = Color.LightGray
                End If
            End If

        Next

    End Function

End Class
