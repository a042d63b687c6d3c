' Loads the first-floor rooms from the database and colors the floor-plan controls by room status
' when the floor-1 checkbox is ticked, and swaps back to the floor-2 panel when it is unticked.
' The handler runs one joined query, copies each row into the shared two-dimensional array
' miArrayHabitaciones, and stores the row count in cuantasHabitaHay. It then matches each room
' number against part of every control's name in eight layout panels. The array must be filled
' before the coloring pass, because the colors are read from the array and not from the DataTable.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the two floor checkboxes mutually exclusive. Each change of this box either loads and
    ''' paints floor 1 or hands the view over to floor 2.
    ''' </summary>
    Private Sub CheckBoxverpla1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla1.CheckedChanged
        ' Ticking shows the floor-1 panel and reloads the room data every time, so the colors
        ' reflect the database at the moment of the click.
        If CheckBoxverpla1.Checked = True Then
            CheckBoxverpla2.Checked = False
            Panel1Planta1.Visible = True
            PanelPlanta2.Visible = False

            ' Column order in this SELECT fixes the array column indexes used below. The inner
            ' joins mean that a room with no matching bed type, room type, heating or status row
            ' is left out entirely. Only rooms with haplanta = 1 are returned, ordered by room
            ' number.
            Dim sqlarray As New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,
            HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            where haplanta = 1 
            order by HANUMEROHAB", ConexionPrivaviaH)

            ' The adapter runs the command itself during Fill, opening and closing the connection
            ' if it is not already open.
            Dim miarray As New SqlDataAdapter(sqlarray)
            Dim mitabla2 As New DataTable()
            ' CommandTimeout is in seconds. It is set before Fill so that the longer limit applies
            ' to this query.
            sqlarray.CommandTimeout = 100
            Try
                ' On any failure the user sees the error text and the handler leaves before the
                ' array is touched. Any array from an earlier run is then left as it was.
                miarray.Fill(mitabla2)
            Catch ex As Exception
                ' The cursor is put back to the default before leaving, so the form does not stay
                ' in a busy cursor after the error.
                MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default
                Exit Sub
            Finally
            End Try
            ' Used as the upper bound both for ReDim and for the coloring loop.
            Dim CuantoHabitaciones As Integer = mitabla2.Rows.Count

            Dim vuelta As Integer
            ' Shared row count that other code in the class can read. It holds the real number of
            ' rooms, not the array's row dimension.
            cuantasHabitaHay = mitabla2.Rows.Count
            ' ReDim takes upper bounds and discards the old contents because there is no Preserve.
            ' With 12 rooms this gives rows 0 to 12 and columns 0 to 29, which is 13 rows by 30
            ' columns. The row at index 12 is never filled.
            ReDim miArrayHabitaciones(CuantoHabitaciones, 29)
            ' Copies every DataTable row into the matching array row, one SELECT column per array
            ' column.
            For vuelta = 0 To mitabla2.Rows.Count - 1
                ' Array column n holds the nth SELECT column. Column 1 is the room number used for
                ' matching controls, and column 6 is the status code used for coloring.
                miArrayHabitaciones(vuelta, 0) = mitabla2.Rows(vuelta)!HAID
                miArrayHabitaciones(vuelta, 1) = mitabla2.Rows(vuelta)!HANUMEROHAB
                miArrayHabitaciones(vuelta, 2) = mitabla2.Rows(vuelta)!HANOMBRE
                miArrayHabitaciones(vuelta, 3) = mitabla2.Rows(vuelta)!HATIPOHABITACION
                miArrayHabitaciones(vuelta, 4) = mitabla2.Rows(vuelta)!HATIPOESTACIA
                miArrayHabitaciones(vuelta, 5) = mitabla2.Rows(vuelta)!HAIDCALEFACCION
                miArrayHabitaciones(vuelta, 6) = mitabla2.Rows(vuelta)!HAESTADO
                miArrayHabitaciones(vuelta, 7) = mitabla2.Rows(vuelta)!HAIMAGEN1
                miArrayHabitaciones(vuelta, 8) = mitabla2.Rows(vuelta)!HAIMAGEN2
                miArrayHabitaciones(vuelta, 9) = mitabla2.Rows(vuelta)!HAIMAGEN3
                miArrayHabitaciones(vuelta, 10) = mitabla2.Rows(vuelta)!HAIDCAMA
                miArrayHabitaciones(vuelta, 11) = mitabla2.Rows(vuelta)!HAHABIZQ
                miArrayHabitaciones(vuelta, 12) = mitabla2.Rows(vuelta)!HAHABDCHA
                miArrayHabitaciones(vuelta, 13) = mitabla2.Rows(vuelta)!HAHABENFRENTE
                miArrayHabitaciones(vuelta, 14) = mitabla2.Rows(vuelta)!HAPRECIO
                miArrayHabitaciones(vuelta, 15) = mitabla2.Rows(vuelta)!HABANO
                miArrayHabitaciones(vuelta, 16) = mitabla2.Rows(vuelta)!HALAVABO
                miArrayHabitaciones(vuelta, 17) = mitabla2.Rows(vuelta)!HADUCHA
                miArrayHabitaciones(vuelta, 18) = mitabla2.Rows(vuelta)!HAWC
                miArrayHabitaciones(vuelta, 19) = mitabla2.Rows(vuelta)!HAREFORMADO
                miArrayHabitaciones(vuelta, 20) = mitabla2.Rows(vuelta)!HACAPACIDAD
                miArrayHabitaciones(vuelta, 21) = mitabla2.Rows(vuelta)!HAANCHOCAMA
                miArrayHabitaciones(vuelta, 22) = mitabla2.Rows(vuelta)!HAVISTACRUZ
                miArrayHabitaciones(vuelta, 23) = mitabla2.Rows(vuelta)!HASISUPLETORIA
                miArrayHabitaciones(vuelta, 24) = mitabla2.Rows(vuelta)!HASILLARUEDAS
                miArrayHabitaciones(vuelta, 25) = mitabla2.Rows(vuelta)!HAPLANTA
                ' Columns 26 to 29 hold the display names brought in by the joins, not ids.
                miArrayHabitaciones(vuelta, 26) = mitabla2.Rows(vuelta)!TCNOMBRECAMA
                miArrayHabitaciones(vuelta, 27) = mitabla2.Rows(vuelta)!CHNOMBRE
                miArrayHabitaciones(vuelta, 28) = mitabla2.Rows(vuelta)!CFNOMBRE
                miArrayHabitaciones(vuelta, 29) = mitabla2.Rows(vuelta)!TEHESTADO

            Next


            ' T runs up to CuantoHabitaciones inclusive, so it also visits the last, unfilled
            ' array row. For each room, all eight panels are scanned for its controls.
            For T As Integer = 0 To CuantoHabitaciones
                ' Each panel is searched separately, so a control only gets colored if it sits
                ' directly in one of these eight panels' Controls collections.
                For Each C As Control In Panel1arriba1.Controls
                    ' Mid is 1-based, so this takes characters 8, 9 and 10 of the control name.
                    ' For example, a name with "214" in those positions matches the room whose
                    ' number is 214. A name shorter than 8 characters yields an empty string and
                    ' matches nothing real.
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        ' Each status code maps to a color: 0 and 1 give green, 2 to 4 give red, 5
                        ' gives orange, 6 gives pink, and 7 gives sky blue. Any other code leaves
                        ' the control's current color unchanged, so a color from an earlier pass
                        ' stays.
                        Select Case miArrayHabitaciones(T, 6)
                            ' Codes 0 and 1 share the same green.
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            ' Codes 2, 3 and 4 all share red, so the plan does not distinguish
                            ' between them.
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            ' Case 7 comes before case 6. Order does not matter here because each
                            ' case tests a single distinct value.
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1arriba2.
                For Each C As Control In Panel1arriba2.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1izqlat.
                For Each C As Control In Panel1izqlat.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next

                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1dchlat.
                For Each C As Control In Panel1dchlat.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1iqzabaj.
                For Each C As Control In Panel1iqzabaj.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1dchabaj.
                For Each C As Control In Panel1dchabaj.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1iqzabaj2.
                For Each C As Control In Panel1iqzabaj2.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next
                ' Same matching and color mapping as the first panel, applied to the controls of
                ' Panel1dchabaj2. A change to the color scheme has to be repeated in all eight
                ' blocks.
                For Each C As Control In Panel1dchabaj2.Controls
                    If Mid(C.Name, 8, 3) = miArrayHabitaciones(T, 1) Then
                        Select Case miArrayHabitaciones(T, 6)
                            Case 0
                                C.BackColor = Color.LimeGreen
                            Case 1
                                C.BackColor = Color.LimeGreen
                            Case 2
                                C.BackColor = Color.Red
                            Case 3
                                C.BackColor = Color.Red
                            Case 4
                                C.BackColor = Color.Red
                            Case 5
                                C.BackColor = Color.Orange
                            Case 7
                                C.BackColor = Color.DeepSkyBlue
                            Case 6
                                C.BackColor = Color.Pink

                        End Select
                    End If
                Next


            Next

        Else
            ' Unticking floor 1 ticks the floor-2 box and swaps the visible panel. No query runs
            ' in this branch, so miArrayHabitaciones and cuantasHabitaHay keep the floor-1 data.
            CheckBoxverpla2.Checked = True
            Panel1Planta1.Visible = False
            PanelPlanta2.Visible = True

        End If
    End Sub

End Class
