' Two mouse-click handlers, each walking the form's controls two levels deep and reading every
' button's text.
Option Strict Off
Imports System.Drawing.Drawing2D


Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    Private Sub Panel1dchlat_MouseClick(sender As Object, e As MouseEventArgs)
        For Each x As Control In Me.Controls
            ' Only direct children of each top-level control are visited; buttons placed directly
            ' on the form or nested deeper are not reached.
            For Each b As Control In x.Controls

                If TypeOf b Is Button Then
                    Dim num = b.Text

                End If
            Next

        Next


    End Sub

    Private Sub Panel1izqlat_MouseClick(sender As Object, e As MouseEventArgs)
        ' Same two-level walk as Panel1dchlat_MouseClick.
        For Each x As Control In Me.Controls
            For Each b As Control In x.Controls

                If TypeOf b Is Button Then
                    Dim num = b.Text

                End If
            Next

        Next


    End Sub

End Class
