' Switches the rooms form between its first-floor and second-floor layouts when the second-floor
' check box changes. When the second floor is chosen, it loads that floor's rooms from SQL Server
' and colours the room controls by state. The handler keeps the two floor check boxes opposite to
' each other and shows only the panel of the selected floor. Loaded rows are copied into the
' shared two-dimensional array LasVariables.miArrayHabitaciones, one column per selected field,
' and the room count goes into both the form field cuantashabitaciones and
' LasVariables.cuantasHabitaHay, so other code reading those shared values sees the second floor
' after this runs. The colouring pass then matches each room number against a three-character
' slice of every child control name in twelve layout panels.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.IO.MemoryMappedFiles
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports System.Runtime.InteropServices

Partial Public Class Panta1Habitaciones
    Inherits Form


    ''' <summary>
    ''' Runs on every change of CheckBoxverpla2, whether made by the user or by code setting
    ''' Checked; the database is queried only on the checked branch, so unchecking only switches
    ''' visibility.
    ''' </summary>
    Private Sub CheckBoxverpla2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla2.CheckedChanged
        ' Unchecked: fall back to the first floor by checking the other box and swapping panel
        ' visibility; nothing is reloaded, so the shared array keeps whatever rooms were last
        ' loaded.
        If CheckBoxverpla2.Checked = False Then
            CheckBoxverpla1.Checked = True
            Panel1Planta1.Visible = True
            PanelPlanta2.Visible = False
        Else
            ' Checked: the first-floor box is cleared so the two boxes are not both checked, and
            ' the second-floor panel is shown before the data load, so it is already visible even
            ' if the query below fails.
            CheckBoxverpla1.Checked = False
            Panel1Planta1.Visible = False
            PanelPlanta2.Visible = True
            ' The inner joins drop any room whose bed type, room type, heating or state has no
            ' matching row in its lookup table, so such a room is neither counted nor coloured.
            ' The select list order matters because the copy loop below stores each field at a
            ' fixed array column, with HANUMEROHAB at column 1 and HAESTADO at column 6, and the
            ' colouring relies on those two positions. Ordering by HANUMEROHAB makes row i of the
            ' array follow ascending room number.
            Dim comando As New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,
            HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            where haplanta = 2 
            order by HANUMEROHAB", ConexionPrivaviaH)


            ' The adapter runs comando and builds the DataTable columns from the result set, so
            ' the column names read below must match the select list exactly.
            Dim adaptador As New SqlDataAdapter(comando)
            Dim habita As New DataTable

            ' CommandTimeout is in seconds; 100 raises the ADO.NET default of 30 for this query.
            comando.CommandTimeout = 100

            Try
                ' Fill opens the connection if it is closed and restores it afterwards, so
                ' ConexionPrivaviaH may be left either open or closed beforehand.
                adaptador.Fill(habita)

            Catch ex As Exception
                ' Chr(10) puts the exception text on its own line under the Spanish message.
                MsgBox("No se ha podido obtener las habitaciones disponibles" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                ' Returns before any shared variable is touched, so cuantashabitaciones,
                ' cuantasHabitaHay and the array keep their earlier contents and the panels keep
                ' their earlier colours, while the second-floor panel stays visible.
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            ' Both counts are set from the same row count; with zero rows the loops below do
            ' nothing and every control keeps its previous colour.
            cuantashabitaciones = habita.Rows.Count
            LasVariables.cuantasHabitaHay = habita.Rows.Count

            ' ReDim bounds are upper bounds, so the array gets cuantashabitaciones + 1 rows
            ' (indices 0 to the count) and 30 columns (0 to 29). ReDim without Preserve discards
            ' anything loaded earlier. For 12 rooms, rows 0 to 11 are filled and row 12 keeps
            ' default values.
            ReDim LasVariables.miArrayHabitaciones(cuantashabitaciones, 29)
            ' Copies each DataRow field by column name into its fixed array column; database NULLs
            ' arrive as DBNull.Value rather than Nothing.
            For i = 0 To habita.Rows.Count - 1
                LasVariables.miArrayHabitaciones(i, 0) = habita.Rows(i).Item("HAID")
                LasVariables.miArrayHabitaciones(i, 1) = habita.Rows(i).Item("HANUMEROHAB")
                LasVariables.miArrayHabitaciones(i, 2) = habita.Rows(i).Item("HANOMBRE")
                LasVariables.miArrayHabitaciones(i, 3) = habita.Rows(i).Item("HATIPOHABITACION")
                LasVariables.miArrayHabitaciones(i, 4) = habita.Rows(i).Item("HATIPOESTACIA")
                LasVariables.miArrayHabitaciones(i, 5) = habita.Rows(i).Item("HAIDCALEFACCION")
                LasVariables.miArrayHabitaciones(i, 6) = habita.Rows(i).Item("HAESTADO")
                LasVariables.miArrayHabitaciones(i, 7) = habita.Rows(i).Item("HAIMAGEN1")
                LasVariables.miArrayHabitaciones(i, 8) = habita.Rows(i).Item("HAIMAGEN2")
                LasVariables.miArrayHabitaciones(i, 9) = habita.Rows(i).Item("HAIMAGEN3")
                LasVariables.miArrayHabitaciones(i, 10) = habita.Rows(i).Item("HAIDCAMA")
                LasVariables.miArrayHabitaciones(i, 11) = habita.Rows(i).Item("HAHABIZQ")
                LasVariables.miArrayHabitaciones(i, 12) = habita.Rows(i).Item("HAHABDCHA")
                LasVariables.miArrayHabitaciones(i, 13) = habita.Rows(i).Item("HAHABENFRENTE")
                LasVariables.miArrayHabitaciones(i, 14) = habita.Rows(i).Item("HAPRECIO")
                LasVariables.miArrayHabitaciones(i, 15) = habita.Rows(i).Item("HABANO")
                LasVariables.miArrayHabitaciones(i, 16) = habita.Rows(i).Item("HALAVABO")
                LasVariables.miArrayHabitaciones(i, 17) = habita.Rows(i).Item("HADUCHA")
                LasVariables.miArrayHabitaciones(i, 18) = habita.Rows(i).Item("HAWC")
                LasVariables.miArrayHabitaciones(i, 19) = habita.Rows(i).Item("HAREFORMADO")
                LasVariables.miArrayHabitaciones(i, 20) = habita.Rows(i).Item("HACAPACIDAD")
                LasVariables.miArrayHabitaciones(i, 21) = habita.Rows(i).Item("HAANCHOCAMA")
                LasVariables.miArrayHabitaciones(i, 22) = habita.Rows(i).Item("HAVISTACRUZ")
                LasVariables.miArrayHabitaciones(i, 23) = habita.Rows(i).Item("HASISUPLETORIA")
                LasVariables.miArrayHabitaciones(i, 24) = habita.Rows(i).Item("HASILLARUEDAS")
                LasVariables.miArrayHabitaciones(i, 25) = habita.Rows(i).Item("HAPLANTA")
                LasVariables.miArrayHabitaciones(i, 26) = habita.Rows(i).Item("TCNOMBRECAMA")
                LasVariables.miArrayHabitaciones(i, 27) = habita.Rows(i).Item("CHNOMBRE")
                LasVariables.miArrayHabitaciones(i, 28) = habita.Rows(i).Item("CFNOMBRE")
                LasVariables.miArrayHabitaciones(i, 29) = habita.Rows(i).Item("TEHESTADO")


            Next
            ' The outer loop walks the loaded rooms, and for each one it scans every control in
            ' all twelve panels, so the work grows as rooms times controls. A control whose name
            ' matches no loaded room keeps its existing BackColor, since this code only sets
            ' colours and never resets them.
            For laplanta = 0 To cuantashabitaciones - 1

                ' Mid is 1-based, so Mid(name, 8, 3) takes characters 8 to 10. A name whose first
                ' seven characters are a prefix and whose next three are "205" lines up with room
                ' number 205. A name shorter than 8 characters yields an empty string.
                For Each mycontrol As Control In Panel2arriba1.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        ' The state in column 6 (HAESTADO) picks the colour: 0 and 1 give
                        ' LimeGreen, 2 to 4 give Red, 5 gives Orange, 6 gives Pink and 7 gives
                        ' DeepSkyBlue. Any other value matches no Case and leaves the control
                        ' colour unchanged. The same mapping is repeated for every panel, so
                        ' changing a colour means editing each copy.
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                ' Same slice and colour mapping for the second upper panel; a room number that
                ' appears in several panels colours every matching control.
                For Each mycontrol As Control In Panel2arriba2.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                ' The lateral and lower panels that follow use the same position-8 slice; only the
                ' panel being scanned differs between these blocks.
                For Each mycontrol As Control In Panel2izqlat.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                For Each mycontrol As Control In Panel2dchlat.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next
                For Each mycontrol As Control In Panel2iqzabaj.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next
                For Each mycontrol As Control In Panel2dchabaj.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                ' The Panelbarco panels slice the name from position 7 rather than 8, so their
                ' control names carry a prefix one character shorter, with characters 7 to 9
                ' holding the room number.
                For Each mycontrol As Control In Panelbarco1.Controls
                    If Mid(mycontrol.Name, 7, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next


                ' Panelbarco2 to Panelbarco4 follow the same position-7 rule as Panelbarco1.
                For Each mycontrol As Control In Panelbarco2.Controls
                    If Mid(mycontrol.Name, 7, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                For Each mycontrol As Control In Panelbarco3.Controls
                    If Mid(mycontrol.Name, 7, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                For Each mycontrol As Control In Panelbarco4.Controls
                    If Mid(mycontrol.Name, 7, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                ' The last two panels go back to the position-8 slice used by the Panel2 panels
                ' above.
                For Each mycontrol As Control In Panel2abajoextraiqz.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

                ' After this panel the outer loop moves on to the next room, and colouring
                ' finishes only when every loaded room has passed through all twelve panels.
                For Each mycontrol As Control In Panel2abajoextradch.Controls
                    If Mid(mycontrol.Name, 8, 3) = LasVariables.miArrayHabitaciones(laplanta, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(laplanta, 6)
                            Case 0
                                mycontrol.BackColor = Color.LimeGreen
                            Case 1
                                mycontrol.BackColor = Color.LimeGreen
                            Case 2
                                mycontrol.BackColor = Color.Red
                            Case 3
                                mycontrol.BackColor = Color.Red
                            Case 4
                                mycontrol.BackColor = Color.Red
                            Case 5
                                mycontrol.BackColor = Color.Orange
                            Case 7
                                mycontrol.BackColor = Color.DeepSkyBlue
                            Case 6
                                mycontrol.BackColor = Color.Pink
                        End Select
                    End If
                Next

            Next


        End If
    End Sub


End Class
