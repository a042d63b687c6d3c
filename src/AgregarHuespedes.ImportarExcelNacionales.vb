' Imports guests from an Excel template into the booking shown on the form, using Excel interop
' for the sheet and SqlClient for the database. One button handler does all the work in a fixed
' order. A first pass checks every data row from row 9 down to the first two blank rows, and
' collects messages into the form's listaErrores grid. If any message exists, it exports that grid
' to a new visible workbook and stops before any write. Otherwise a second pass checks that each
' room belongs to the booking in column 1. A third pass then creates or updates clients, assigns
' rooms, writes a trace row for each assignment, and refreshes the room and guest grids with
' occupancy colours.
Imports System.IO
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import on the UI thread. The order is a rule: validation must end with no
    ''' messages, then every room must exist in its booking, and only then does any INSERT or UPDATE
    ''' run. Every early exit repeats the close, quit and release steps for the workbook and the
    ''' Excel instance, so a new exit path needs the same steps or Excel stays running. The SQL
    ''' statements are not wrapped in a transaction, so an exit inside the insert pass keeps the
    ''' rows written in earlier iterations.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The label and bar are shown before the folder dialog opens, so they are already visible
        ' if the user cancels.
        Labelporog.Visible = True
        ProgressBarexcel.Visible = True
        'Sacar la plantilla
        FolderBrowserDialogasg.RootFolder = System.Environment.SpecialFolder.MyComputer
        FolderBrowserDialogasg.ShowNewFolderButton = True
        ' The user picks a folder, not a file. The template must sit in that folder under the
        ' fixed name built below.
        Dim res = FolderBrowserDialogasg.ShowDialog()
        ' Cancelling returns before any Excel or SQL object exists, so nothing needs releasing
        ' here.
        If res = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The file name is fixed. A template saved under any other name in the chosen folder makes
        ' the Open call below fail.
        Dim archivoExcel As String = FolderBrowserDialogasg.SelectedPath & "\Plantilla viajeros españa.xlsx"
        ' This Excel instance starts hidden and lives until the end of the handler or an error
        ' exit. Each path out of the method after this line must call Quit and release the COM
        ' reference, or the Excel process stays in memory.
        Dim objExcel As New Excel.Application
        Dim hojaDeTrabajo As Excel.Workbook

        Try
            ' Open throws when the file is missing, locked or unreadable. The handler treats any
            ' of these as a missing template and shuts Excel down before returning.
            hojaDeTrabajo = objExcel.Workbooks.Open(archivoExcel)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar la plantilla", MsgBoxStyle.Critical)
            objExcel.Quit()
            ' IsComObject guards ReleaseComObject, which accepts only runtime-callable wrappers.
            ' Setting the variable to Nothing afterwards drops the last managed reference.
            If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
            objExcel = Nothing
            Exit Sub
        End Try

        ' Visible is set to False explicitly, so the workbook is never shown while its cells are
        ' read.
        objExcel.Visible = False
        ' contadorerrores starts at zero and is used in the second pass to count rows whose room
        ' number is above zero. That count later sets the progress bar maximum and the last row
        ' read by the insert pass.
        Dim contadorerrores As Integer = 0
        ' conn stays open for the whole validation, room-check and insert passes and for the final
        ' grid refresh. Each exit path closes it.
        Dim conn As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            hojaDeTrabajo.Close(False)
            objExcel.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
            If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
            hojaDeTrabajo = Nothing
            objExcel = Nothing
            ' Collect followed by WaitForPendingFinalizers makes the released interop wrappers
            ' finalize now instead of at some later collection, so the Excel process can end
            ' promptly. The same pair follows every release block in this handler.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Exit Sub
        End If
        'Conexion2
        Dim conn2 As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        conn2.Open()
        If conn2.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub

        End If

        ' The query builds a five-digit code from a two-digit province and a three-digit
        ' municipality. For example, province 8 and municipality 19 give "08019". Only the
        ' MPMUNICIPIO column is read here; the code is fetched again per row in the insert pass.
        Dim nombretablaMunicipios As String = "SELECT FORMAT(MPCODPROV, '00') + FORMAT(MPCODMUCIP, '000') AS Codigomunp,MPMUNICIPIO
        FROM SHERCOGESTIONHOTEL.dbo.MUNICIPIOS order by MPMUNICIPIO"
        ' Crear una lista para almacenar las localidades válidas
        Dim localidadesValidas As New List(Of String)
        ' Ejecutar la consulta SQL para obtener las localidades válidas
        Using connection As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            Using Command As New SqlCommand(nombretablaMunicipios, connection)
                connection.Open()
                Using Dr As SqlDataReader = Command.ExecuteReader()
                    While Dr.Read()
                        ' Names are trimmed as they are loaded, so the list holds names without
                        ' padding. Duplicate names only repeat entries and do not change the
                        ' Contains checks below.
                        localidadesValidas.Add(Dr("MPMUNICIPIO").ToString.Trim)
                    End While
                End Using
            End Using
        End Using
        conn2.Close()

        ' Array para almacenar las celdas erroneas
        Dim stringerrores As String = ""
        ' Starts with indexes 0 to 1000 and is grown as rows are checked.
        Dim arregloerrores(1000) As String
        ' contestoerr is the index of the next free slot in arregloerrores. Each recorded message
        ' is written at that index and then the index is advanced.
        Dim contestoerr As Integer = 0
        ' Each time a message is added, DataSource is set to Nothing and back to listaErrores, so
        ' the grid rebuilds its rows from the list and shows the new entry.
        Me.DataGridViewexcelres.DataSource = listaErrores
        ' Hoja1 is the first sheet by position and is used only to find the last row and for the
        ' empty-row test. Every cell read goes through the sheet named Hoja1 instead. Excel
        ' matches sheet names without regard to case, so "hoja1" and "Hoja1" name the same sheet.
        ' The template must keep a sheet with that name in first position for both references to
        ' mean the same sheet.
        Dim Hoja1 As Excel.Worksheet = hojaDeTrabajo.Sheets(1)
        ' UsedRange can start below row 1, so its row count alone is not a row number. Taking the
        ' last row of the range and reading its Row gives the real sheet row, for example 40 when
        ' the used range spans rows 3 to 40.
        Dim lastRow As Integer = Hoja1.UsedRange.Rows(Hoja1.UsedRange.Rows.Count).Row
        ' contadorfilas starts one row above the first data row and is advanced once per scanned
        ' row, so when the scan ends it equals the last row examined.
        Dim contadorfilas As Integer = 8
        Dim totalfilas As Integer = 0 ' stores the total empty rows

        'inicia busqueda seguida de 2 filas vacias
        Dim start As Integer = -1 ' stores the starting index of the empty range
        ' The scan stops at the second consecutive blank row. For example, with rows 9 to 12
        ' filled and rows 13 and 14 blank, it exits at row 14 with contadorfilas 14 and totalfilas
        ' 2, and the passes below cover rows 9 to 12. A single blank row followed by data resets
        ' the counter, so one gap does not end the range. If no two blank rows appear before
        ' lastRow, the range runs to lastRow minus any single trailing blank row.
        For r As Integer = 9 To lastRow
            contadorfilas = contadorfilas + 1
            If IsRowEmptyfilas(r, Hoja1) Then ' custom function to check if the given row is empty
                totalfilas += 1
                If totalfilas = 1 Then
                    start = r
                ElseIf totalfilas = 2 Then
                    Exit For
                End If
            Else
                totalfilas = 0
            End If
        Next
        ' LAS DOS FILAS VACIAS
        Dim numero_Habitacion As Integer = 0

        ' The first pass covers rows 9 to contadorfilas minus totalfilas, the last non-blank row
        ' found by the scan. Every check in this loop only appends messages; nothing is written to
        ' the database here.
        For fila As Integer = 9 To contadorfilas - totalfilas Step 1
            ' Each row adds at most 18 messages, so keep room for them before checking it.
            ReDim Preserve arregloerrores(Math.Max(UBound(arregloerrores), contestoerr + 20))
            ' An "S" in column 18, in either case, sets numero_Habitacion to 1. That relaxes the
            ' missing-document, document-type and IDESP-presence checks, and skips the name
            ' comparison with existing clients. Any other value, or a blank cell, gives 0 and
            ' keeps every check.
            If objExcel.Worksheets.Item("Hoja1").cells(fila, 18).value Is Nothing Then
                numero_Habitacion = 0
            Else
                Dim camploexcel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 18).value
                If camploexcel.ToUpper = "S" Then
                    numero_Habitacion = 1
                Else
                    numero_Habitacion = 0
                End If
            End If

            ' The booking-number check runs on every row in the range, including rows whose room
            ' cell is blank.
            If objExcel.Worksheets.Item("Hoja1").cells(fila, 1).value Is Nothing Then ' NUMERO RESERVA
                stringerrores = stringerrores & "En la linea " & fila & " no tiene nº de reserva" & vbLf
                arregloerrores(contestoerr) = "En la linea " & fila & " no tiene nº de reserva"
                Dim obj As New TError
                obj.TipError = arregloerrores(contestoerr)
                listaErrores.Add(obj)
                Me.DataGridViewexcelres.DataSource = Nothing
                Me.DataGridViewexcelres.DataSource = listaErrores
                contestoerr = contestoerr + 1
            End If

            ' A blank room cell is reported here, and the same row then skips all remaining checks
            ' because the test below is not met.
            If objExcel.Worksheets.Item("hoja1").cells(fila, 2).value Is Nothing Then ' NUMERO HABITACION
                stringerrores = stringerrores & "En la linea " & fila & " no tiene nº de habitación" & vbLf
                arregloerrores(contestoerr) = "En la linea " & fila & " no tiene nº de habitación"
                Dim obj As New TError
                obj.TipError = arregloerrores(contestoerr)
                listaErrores.Add(obj)
                Me.DataGridViewexcelres.DataSource = Nothing
                Me.DataGridViewexcelres.DataSource = listaErrores
                contestoerr = contestoerr + 1
            End If

            ' Only rows whose room value compares above zero get the detailed checks. A blank cell
            ' compares as zero under late binding, so such rows are skipped. The insert pass uses
            ' the same test when counting rows.
            If objExcel.Worksheets.Item("hoja1").cells(fila, 2).value > 0 Then ' NUMERO HABITACION
                ' Select Case compares document types exactly and with case, so only "DNI" and
                ' "NIE" get a check-letter validation here. Passport rows get no number check, and
                ' their type is checked further down.
                Select Case objExcel.Worksheets.Item("hoja1").cells(fila, 6).value ' TIPO DE DOCUMENTO
                    Case "DNI"
                        If objExcel.Worksheets.Item("hoja1").cells(fila, 7).value IsNot Nothing Then 'DNI
                            ' The number is accepted only when CompruebaDNI returns exactly the
                            ' text in the cell. Any difference, even in letter case or spacing,
                            ' produces the "no es correcto" message.
                            Dim ElDni As String = CompruebaDNI(objExcel.Worksheets.Item("hoja1").cells(fila, 7).value)
                            Dim DniCelda As String = objExcel.Worksheets.Item("hoja1").cells(fila, 7).value
                            If ElDni <> DniCelda Then
                                stringerrores = stringerrores & "En la linea " & fila & " el DNI/NIE " & objExcel.Worksheets.Item("hoja1").cells(fila, 7).value & " no es correcto" & vbLf
                                arregloerrores(contestoerr) = "En la linea " & fila & " el DNI/NIE " & objExcel.Worksheets.Item("hoja1").cells(fila, 7).value & " no es correcto"
                                Dim obj As New TError
                                obj.TipError = arregloerrores(contestoerr)
                                listaErrores.Add(obj)
                                Me.DataGridViewexcelres.DataSource = Nothing
                                Me.DataGridViewexcelres.DataSource = listaErrores
                                contestoerr = contestoerr + 1
                            End If
                        ElseIf numero_Habitacion = 0 Then
                            ' A missing document number is reported only for rows without the "S"
                            ' flag. Flagged rows may leave column 7 blank.
                            stringerrores = stringerrores & "En la linea " & fila & " falta el DNI/NIE" & vbLf
                            arregloerrores(contestoerr) = "En la linea " & fila & " falta el DNI/NIE"
                            Dim obj As New TError
                            obj.TipError = arregloerrores(contestoerr)
                            listaErrores.Add(obj)
                            Me.DataGridViewexcelres.DataSource = Nothing
                            Me.DataGridViewexcelres.DataSource = listaErrores
                            contestoerr = contestoerr + 1
                        End If
                    Case "NIE"
                        If objExcel.Worksheets.Item("hoja1").cells(fila, 7).value IsNot Nothing Then 'NIE
                            ' NIE numbers go through CompruebaNIF instead of CompruebaDNI, and the
                            ' same exact-text comparison decides whether the row is reported.
                            Dim EnNie As String = CompruebaNIF(objExcel.Worksheets.Item("hoja1").cells(fila, 7).value)
                            Dim NieExcel As String = objExcel.Worksheets.Item("hoja1").cells(fila, 7).value
                            If EnNie <> NieExcel Then
                                stringerrores = stringerrores & "En la linea " & fila & " el DNI/NIE " & objExcel.Worksheets.Item("hoja1").cells(fila, 7).value & " no es correcto" & vbLf
                                arregloerrores(contestoerr) = "En la linea " & fila & " el DNI/NIE " & objExcel.Worksheets.Item("hoja1").cells(fila, 7).value & " no es correcto"
                                Dim obj As New TError
                                obj.TipError = arregloerrores(contestoerr)
                                listaErrores.Add(obj)
                                Me.DataGridViewexcelres.DataSource = Nothing
                                Me.DataGridViewexcelres.DataSource = listaErrores
                                contestoerr = contestoerr + 1
                            End If
                        ElseIf numero_Habitacion = 0 Then
                            stringerrores = stringerrores & "En la linea " & fila & " falta el DNI/NIE" & vbLf
                            arregloerrores(contestoerr) = "En la linea " & fila & " falta el DNI/NIE"
                            Dim obj As New TError
                            obj.TipError = arregloerrores(contestoerr)
                            listaErrores.Add(obj)
                            Me.DataGridViewexcelres.DataSource = Nothing
                            Me.DataGridViewexcelres.DataSource = listaErrores
                            contestoerr = contestoerr + 1
                        End If
                End Select

                ' Everything from the birth date to the first surname runs inside one Try. If any
                ' check throws, for example by calling Trim on a numeric sex cell, the row gets
                ' one "falta algun dato" message and the checks after the failing one are skipped
                ' for that row.
                Try
                    ' IsDate accepts a real Excel date or text that parses as a date in the
                    ' current culture. A blank cell is Nothing and fails, so a missing birth date
                    ' is reported here.
                    If Not IsDate(objExcel.Worksheets.Item("hoja1").cells(fila, 12).value) Then 'FECHA NAC.
                        stringerrores = stringerrores & "En la linea " & fila & " la fecha nacimiento " & objExcel.Worksheets.Item("hoja1").cells(fila, 12).value & " no es correcta" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " la fecha nacimiento " & objExcel.Worksheets.Item("hoja1").cells(fila, 12).value & " no es correcta"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 6).value Is DBNull.Value And numero_Habitacion = 0 Then ' TIPO DE DOCUMENTO
                        stringerrores = stringerrores & "En la linea " & fila & " el tipo de documento " & objExcel.Worksheets.Item("hoja1").cells(fila, 6).value & " no es correcto" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " el tipo de documento " & objExcel.Worksheets.Item("hoja1").cells(fila, 6).value & " no es correcto"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    Else
                        ' The allowed types here are "DNI", "NIE" and "Pasaporte", matched exactly
                        ' and with case. "PAS" is mapped to code 4 in the insert pass but is
                        ' reported here unless the row carries the "S" flag.
                        If objExcel.Worksheets.Item("hoja1").cells(fila, 6).value <> "DNI" And objExcel.Worksheets.Item("hoja1").cells(fila, 6).value <> "NIE" And objExcel.Worksheets.Item("hoja1").cells(fila, 6).value <> "Pasaporte" And numero_Habitacion = 0 Then
                            stringerrores = stringerrores & "En la linea " & fila & " el tipo de documento " & objExcel.Worksheets.Item("hoja1").cells(fila, 6).value & " no es correcto" & vbLf
                            arregloerrores(contestoerr) = "En la linea " & fila & " el tipo de documento " & objExcel.Worksheets.Item("hoja1").cells(fila, 6).value & " no es correcto"
                            Dim obj As New TError
                            obj.TipError = arregloerrores(contestoerr)
                            listaErrores.Add(obj)
                            Me.DataGridViewexcelres.DataSource = Nothing
                            Me.DataGridViewexcelres.DataSource = listaErrores
                            contestoerr = contestoerr + 1
                        End If
                    End If

                    ' The address, postal code, locality and province checks that follow only test
                    ' for a blank cell. Because the cell is blank, the value inserted into the
                    ' message adds no text.
                    If objExcel.Worksheets.Item("hoja1").cells(fila, 13).value Is Nothing Then 'DIRECCION
                        stringerrores = stringerrores & "En la linea " & fila & " la direccion " & objExcel.Worksheets.Item("hoja1").cells(fila, 13).value & " no es correcta" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " la direccion " & objExcel.Worksheets.Item("hoja1").cells(fila, 13).value & " no es correcta"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 14).value Is Nothing Then 'CP.
                        stringerrores = stringerrores & "En la linea " & fila & " el codigo postal " & objExcel.Worksheets.Item("hoja1").cells(fila, 14).value & " no es correcto" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " el codigo postal " & objExcel.Worksheets.Item("hoja1").cells(fila, 14).value & " no es correcto"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 15).value Is Nothing Then 'LOCALIDAD
                        stringerrores = stringerrores & "En la linea " & fila & " la localidad " & objExcel.Worksheets.Item("hoja1").cells(fila, 15).value & " no es correcta" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " la localidad " & objExcel.Worksheets.Item("hoja1").cells(fila, 15).value & " no es correcta"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    ' A filled locality must equal one of the trimmed MUNICIPIOS names exactly,
                    ' with case and without trimming the cell. A trailing space or different
                    ' accents produce the "no esta bien esctita" message. The insert pass looks
                    ' the same name up again to get its code.
                    If objExcel.Worksheets.Item("hoja1").cells(fila, 15).value IsNot Nothing Then 'LOCALIDAD
                        ' Verificar si el valor de la celda es una localidad válida
                        Dim valorCelda As String = objExcel.Worksheets.Item("hoja1").cells(fila, 15).value
                        If Not localidadesValidas.Contains(valorCelda) Then
                            stringerrores = stringerrores & "En la linea " & fila & " la localidad " & objExcel.Worksheets.Item("hoja1").cells(fila, 15).value & " no esta bien esctita" & vbLf
                            arregloerrores(contestoerr) = "En la linea " & fila & " la localidad " & objExcel.Worksheets.Item("hoja1").cells(fila, 15).value & " no esta bien esctita"
                            Dim obj As New TError
                            obj.TipError = arregloerrores(contestoerr)
                            listaErrores.Add(obj)
                        End If
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 16).value Is Nothing Then 'PROVINCIA
                        stringerrores = stringerrores & "En la linea " & fila & " la provincia " & objExcel.Worksheets.Item("hoja1").cells(fila, 16).value & " no es correcta" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " la provincia " & objExcel.Worksheets.Item("hoja1").cells(fila, 16).value & " no es correcta"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 17).value Is DBNull.Value And numero_Habitacion = 0 Then 'idESP
                        stringerrores = stringerrores & "En la linea " & fila & " falta el IDESP" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " falta el IDESP" & vbLf
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    ' The IDESP must be exactly 9 characters long. A numeric cell is measured as
                    ' its text, so 123456789 passes and 12345678 fails. This check ignores the "S"
                    ' flag, and a blank cell has length 0, so flagged rows also need a 9-character
                    ' value.
                    If Len(objExcel.Worksheets.Item("hoja1").cells(fila, 17).value) = 9 Then 'idESP
                    Else
                        stringerrores = stringerrores & "En la linea " & fila & " esta mal el IDESP" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " esta mal el IDESP" & vbLf
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    ' The row is reported only when both the mobile phone cell and the email cell
                    ' are blank; either one alone is enough.
                    Dim comtr As Boolean = (objExcel.Worksheets.Item("hoja1").cells(fila, 10).value Is Nothing) 'TELEFONO MOBIL Y EMAIL
                    If comtr And objExcel.Worksheets.Item("hoja1").cells(fila, 11).value Is Nothing Then 'EMAIL
                        stringerrores = stringerrores & "En la linea " & fila & " no tiene teléfono o Email" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " no tiene teléfono o Email"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 8).value Is Nothing Then 'SEXO
                        stringerrores = stringerrores & "En la linea " & fila & " el sexo no es correcto" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " el sexo no es correcto"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    Else
                        ' The accepted values are M, H, m and h. Trim is called on the cell value,
                        ' so a numeric cell throws here and is reported through the Catch below.
                        If objExcel.Worksheets.Item("hoja1").cells(fila, 8).value.Trim <> "M" And objExcel.Worksheets.Item("hoja1").cells(fila, 8).value <> "H" And objExcel.Worksheets.Item("hoja1").cells(fila, 8).value.Trim <> "m" And objExcel.Worksheets.Item("hoja1").cells(fila, 8).value <> "h" Then
                            stringerrores = stringerrores & "En la linea " & fila & " el sexo " & objExcel.Worksheets.Item("hoja1").cells(fila, 8).value & " no es correcto" & vbLf
                            arregloerrores(contestoerr) = "En la linea " & fila & " el sexo " & objExcel.Worksheets.Item("hoja1").cells(fila, 8).value & " no es correcto"
                            Dim obj As New TError
                            obj.TipError = arregloerrores(contestoerr)
                            listaErrores.Add(obj)
                            Me.DataGridViewexcelres.DataSource = Nothing
                            Me.DataGridViewexcelres.DataSource = listaErrores
                            contestoerr = contestoerr + 1
                        End If
                    End If

                    'Validar pais de Residencia
                    If objExcel.Worksheets.Item("hoja1").cells(fila, 9).value = "" Or objExcel.Worksheets.Item("hoja1").cells(fila, 9).value Is DBNull.Value Then 'PAIS
                        stringerrores = stringerrores & "En la linea " & fila & " falta pais de residencia" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " falta pais de residencia"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    ' Under VB string comparison a blank cell (Nothing) equals "", so the first
                    ' condition already catches a missing name. The same holds for the country and
                    ' first-surname checks.
                    If objExcel.Worksheets.Item("hoja1").cells(fila, 3).value = "" Or objExcel.Worksheets.Item("hoja1").cells(fila, 3).value Is DBNull.Value Then 'Nombre
                        stringerrores = stringerrores & "En la linea " & fila & " falta el nombre" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " falta el nombre"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If

                    If objExcel.Worksheets.Item("hoja1").cells(fila, 4).value = "" Or objExcel.Worksheets.Item("Hoja1").cells(fila, 4).value Is DBNull.Value Then 'Apellido 1
                        stringerrores = stringerrores & "En la linea " & fila & " falta el 1º apellido" & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " falta el 1º apellido"
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        ' The cell is overwritten only when the row is already in error. Any
                        ' recorded error sends the handler into the report branch, which closes
                        ' the workbook with Close(False), so this change is never saved to the
                        ' template file.
                        objExcel.Worksheets.Item("Hoja1").cells(fila, 4).value = ""
                        contestoerr = contestoerr + 1
                    End If
                Catch ex As Exception
                    ' The row number alone identifies the failing row in this message, because the
                    ' exception text is not included.
                    stringerrores = stringerrores & "En la linea " & fila & " falta algun dato" & vbLf
                    arregloerrores(contestoerr) = "En la linea " & fila & " falta algun dato"
                    Dim obj As New TError
                    obj.TipError = arregloerrores(contestoerr)
                    listaErrores.Add(obj)
                    Me.DataGridViewexcelres.DataSource = Nothing
                    Me.DataGridViewexcelres.DataSource = listaErrores
                    contestoerr = contestoerr + 1
                End Try

                'comprobar que el huesped no este registrado con otro nombre
                Dim Nombreexcel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 3).value
                Dim Apellido1excel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 4).value
                Dim Apellido2excel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 5).value
                Dim Dniexcel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 7).value
                ' Blank cells arrive as Nothing. The following lines replace them with "", so the
                ' trims and concatenation below cannot fail on a missing second surname or
                ' document.
                If objExcel.Worksheets.Item("Hoja1").cells(fila, 5).value Is Nothing Then Apellido2excel = ""
                If objExcel.Worksheets.Item("Hoja1").cells(fila, 7).value Is Nothing Then Dniexcel = ""
                If Nombreexcel Is Nothing Then Nombreexcel = ""
                If Apellido1excel Is Nothing Then Apellido1excel = ""
                If Apellido2excel Is Nothing Then Apellido2excel = ""
                ' The full name joins the trimmed parts with single spaces, so a blank second
                ' surname leaves a trailing space, for example "ANA GARCIA ".
                Dim nombrecompletoexcel As String = Nombreexcel.Trim & " " & Apellido1excel.Trim & " " & Apellido2excel.Trim
                Dim Juridicoexcel As String = objExcel.Worksheets.Item("Hoja1").cells(fila, 18).value
                If objExcel.Worksheets.Item("Hoja1").cells(fila, 18).value Is Nothing Then Juridicoexcel = ""
                Juridicoexcel = Juridicoexcel.ToUpper

                ' The existing-client lookup uses the document number and the booking id shown in
                ' Labelahidres, not the booking in column 1. Rows with a blank document search for
                ' clients stored with an empty USDNI in that booking.
                Dim command3 As SqlCommand = New SqlCommand(" SELECT * FROM clientes where USDNI = @usdni and usreserva = @usreserva", conn)
                command3.Parameters.AddWithValue("@usdni", Dniexcel.Trim)
                command3.Parameters.AddWithValue("@usreserva", Labelahidres.Text.Trim)
                Dim adap As SqlDataAdapter = New SqlDataAdapter(command3)
                Dim set3 As DataTable = New DataTable()
                adap.Fill(set3)
                ' The comparison is skipped for rows flagged "S" in column 18, because those
                ' guests are matched by name, not by document, in the insert pass.
                If set3.Rows.Count > 0 And Juridicoexcel <> "S" Then
                    Dim carnubdascon2 As String = Convert.ToString(set3.Rows(0)("USNOMBRE")).Trim & " " & Convert.ToString(set3.Rows(0)("USAPELLIDO1")).Trim & " " & Convert.ToString(set3.Rows(0)("USAPELLIDO2")).Trim

                    ' The names match when either one contains the other, ignoring case. A sheet
                    ' value "ANA GARCIA LOPEZ" against a stored "ANA GARCIA" passes because the
                    ' stored name is contained in it. "ANA PEREZ" stored against the same sheet
                    ' value fails, and the row is reported.
                    If nombrecompletoexcel.ToUpper.IndexOf(carnubdascon2.ToUpper, StringComparison.OrdinalIgnoreCase) >= 0 Or carnubdascon2.ToUpper.IndexOf(nombrecompletoexcel.ToUpper.ToUpper, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    Else
                        stringerrores = stringerrores & "En la linea " & fila & " el huesped " & carnubdascon2 & " con el DNI/NIF " & Dniexcel.Trim & " ya esta metido con ese nombre. El nombre del excel no es correcto " & nombrecompletoexcel & vbLf
                        arregloerrores(contestoerr) = "En la linea " & fila & " el huesped " & carnubdascon2 & " con el DNI/NIF " & Dniexcel.Trim & " ya esta metido con ese nombre. El nombre del excel no es correcto: " & nombrecompletoexcel
                        Dim obj As New TError
                        obj.TipError = arregloerrores(contestoerr)
                        listaErrores.Add(obj)
                        Me.DataGridViewexcelres.DataSource = Nothing
                        Me.DataGridViewexcelres.DataSource = listaErrores
                        contestoerr = contestoerr + 1
                    End If
                End If
            End If
        Next

        ' When any message was recorded, the handler reports them, closes the template without
        ' saving, shuts down the reading Excel instance, and builds a separate workbook listing
        ' the errors. Nothing has been written to the database at this point.
        If stringerrores <> "" Then
            MsgBox("Se han encontrado los siguientes errores:" & vbLf & vbLf & stringerrores, MsgBoxStyle.Critical)
            conn.Close()
            Me.Cursor = Cursors.Default
            hojaDeTrabajo.Close(False)
            objExcel.Quit()

            ' Liberar memoria utilizada por Excel
            If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
            If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
            hojaDeTrabajo = Nothing
            objExcel = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Me.Cursor = Cursors.WaitCursor
            ' Crear un nuevo libro de Excel
            Dim excelApp As New Excel.Application()
            Dim workbook As Excel.Workbook = excelApp.Workbooks.Add()
            ' Worksheets.Add inserts a new sheet into the new workbook, and all report output goes
            ' to that sheet.
            Dim worksheet As Excel.Worksheet = workbook.Worksheets.Add()

            ' Obtener el número de columnas y filas del DataGridView
            Dim numColumns As Integer = DataGridViewexcelres.ColumnCount
            ' RowCount reflects the rows currently bound from listaErrores, so the report holds
            ' every message added during this run together with any entries already in that list.
            Dim numRows As Integer = DataGridViewexcelres.RowCount

            ' Exportar los nombres de las columnas
            Dim colIndex As Integer = 1
            ' Headers go on row 7, one per visible grid column. colIndex advances only for visible
            ' columns, so hidden columns leave no empty sheet columns.
            For i As Integer = 1 To numColumns
                If DataGridViewexcelres.Columns(i - 1).Visible Then ' Verificar visibilidad de la columna
                    worksheet.Cells(7, colIndex) = DataGridViewexcelres.Columns(i - 1).HeaderText.ToString
                    worksheet.Cells(7, colIndex).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                    worksheet.Cells(7, colIndex).Font.Bold = True
                    colIndex += 1
                End If
            Next

            ' Exportar los datos de las filas
            Dim rowIndex As Integer = 1
            ' Data rows start at sheet row 8, directly under the headers. rowIndex here counts
            ' output columns: it advances per visible cell and returns to 1 for each grid row, so
            ' cells line up under the headers written above.
            For j As Integer = 0 To numRows - 1
                For k As Integer = 0 To numColumns - 1
                    If DataGridViewexcelres.Columns(k).Visible Then ' Verificar visibilidad de la columna
                        worksheet.Cells(j + 8, rowIndex) = DataGridViewexcelres.Rows(j).Cells(k).Value
                        rowIndex = rowIndex + 1
                    End If
                Next
                rowIndex = 1
            Next
            worksheet.Rows(7).Font.Bold = 1
            worksheet.Rows(7).HorizontalAlignment = 3


            ' AutoFit runs after all cells are filled, so column widths fit the longest message.
            worksheet.Columns.AutoFit()

            Dim range As Object = worksheet.Cells(1, 1)
            'Insertar logotipo
            Dim Left As Double = range.Offset(0, 1).Left - range.Left
            Dim xPosition As Single = range.Left + Left / 2 - 120
            If xPosition < 1 Then
                xPosition = 1
            End If

            Dim Top As Double = range.Offset(1, 0).Top - range.Top
            Dim yPosition As Single = range.Top + Top / 2 - 77.5

            If yPosition < 1 Then
                yPosition = 1
            End If

            ' The title style is set on cell (3,4), while the title text is written to cell (4,2).
            With worksheet.Cells(3, 4)
                .Font.Bold = True
                .Font.Size = 24
                .WrapText = False
            End With
            worksheet.Cells(4, 2).value = "Listado errores del excel de la plantilla de hospedados"

            ' The embedded logo resource is first saved as a PNG in the program folder, because
            ' AddPicture needs a file path. It is placed at 5,5 points with a size of 100 by 80.
            ' The two msoCTrue flags link the picture to that file and also save a copy inside the
            ' workbook.
            Dim logoPath As String = Path.Combine(Application.StartupPath(), "logo.PNG")
            My.Resources.Logo.Save(logoPath)
            worksheet.Shapes.AddPicture(logoPath, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)
            ' The report is shown to the user. Only the worksheet and workbook references are
            ' released; the application object is just set to Nothing, so the visible window stays
            ' under the user's control.
            excelApp.Application.Visible = True
            If System.Runtime.InteropServices.Marshal.IsComObject(worksheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(worksheet)
            If System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            worksheet = Nothing
            workbook = Nothing
            excelApp = Nothing
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This second pass reads the rows validated above, up to where the empty-row scan stopped.
        ' It counts rows whose room number is above zero and checks that each room belongs
        ' to the booking in column 1. One unknown room aborts the import before any insert.
        contestoerr = 0
        stringerrores = ""
        ' Uses the same row range and room test as the first pass. contadorerrores is still zero
        ' here, so after the loop it equals the number of rows with a room above zero.
        For fila As Integer = 9 To contadorfilas - totalfilas Step 1
            If objExcel.Worksheets.Item("hoja1").cells(fila, 2).value > 0 Then
                Dim numerohabit As String = objExcel.Worksheets.Item("hoja1").cells(fila, 2).value
                Dim reservaexcel As String = objExcel.Worksheets.Item("hoja1").cells(fila, 1).value
                contadorerrores = contadorerrores + 1
                Dim nombretablaHabitaciones2 As String = " SELECT * FROM DETALLERESERVAS where DRESHABITACION = @habitacion and DRESIDRESERVA = @reserva "
                Dim command10 As SqlCommand = New SqlCommand(nombretablaHabitaciones2, conn)
                command10.Parameters.AddWithValue("@habitacion", numerohabit.Trim)
                command10.Parameters.AddWithValue("@reserva", reservaexcel.Trim)
                Dim adap10 As SqlDataAdapter = New SqlDataAdapter(command10)
                Dim sethb As DataTable = New DataTable()

                adap10.Fill(sethb)
                ' The room and booking come from columns 2 and 1 of the sheet. A combination
                ' missing from DETALLERESERVAS stops the import with nothing inserted, because the
                ' insert pass has not started.
                If sethb.Rows.Count = 0 Then
                    MsgBox("No se ha podido encontrar la Habitación " & numerohabit.Trim & " en esta reserva", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    hojaDeTrabajo.Close(False)
                    objExcel.Quit()

                    ' Liberar memoria utilizada por Excel
                    If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                    If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                    hojaDeTrabajo = Nothing
                    objExcel = Nothing
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    conn.Close()
                    Exit Sub
                End If
            End If
        Next

        ProgressBarexcel.Visible = True

        ' The bar maximum is the number of rows with a room. The bar value later counts new room
        ' assignments, so it reaches the maximum only when every such row produces one.
        ProgressBarexcel.Maximum = contadorerrores

        ' Adding 9 turns the count into the first row after the insert range, because data starts
        ' at row 9. For example, 5 rows with rooms give 14, and the loop reads rows 9 to 13. The
        ' insert pass therefore takes the first N rows from row 9 on, where N is that count.
        contadorerrores = contadorerrores + 9
        '=========================================================================================================================
        'meter huespedes
        '=========================================================================================================================
        Dim Ndocumento As String = ""
        Dim Nnombre As String = ""
        Dim Napellido1 As String = ""
        Dim Napellido2 As String = ""
        Dim Ntipodocumento As String = ""
        Dim Ndni As String = ""
        Dim NFechanac As String = ""
        Dim Nsexo As String = ""
        Dim Npais As String = ""
        Dim NreservaEX As String = ""
        Dim Nidesp As String = ""
        Dim Nemail As String = ""
        Dim Ndireccion As String = ""
        Dim Ncp As String = ""
        Dim Nprovincia As String = ""
        Dim Nlocalidad As String = ""
        Dim Ntelefono As String = ""
        Dim smenor As String = ""
        Dim nummenor As Integer = 0
        Dim nombrecompletomenor As String = ""
        ' Each iteration handles one sheet row: it resolves the municipality and kinship codes,
        ' finds or creates the client, and assigns the room if the client is not assigned to it
        ' yet.
        For cont As Integer = 9 To (contadorerrores - 1) Step 1
            ' Cell values go into String variables through implicit conversion, so a numeric room
            ' such as 101 becomes "101". A blank cell leaves Nothing, which the lines below
            ' replace with "" before the value is used.
            NreservaEX = objExcel.Worksheets.Item("Hoja1").cells(cont, 1).value 'Reserva
            Ndocumento = objExcel.Worksheets.Item("Hoja1").cells(cont, 2).value 'Ndocumento
            Nnombre = objExcel.Worksheets.Item("Hoja1").cells(cont, 3).value 'Nombre
            Napellido1 = objExcel.Worksheets.Item("Hoja1").cells(cont, 4).value 'Apellido1
            Napellido2 = objExcel.Worksheets.Item("Hoja1").cells(cont, 5).value 'Apellido2
            Ntipodocumento = objExcel.Worksheets.Item("Hoja1").cells(cont, 6).value 'TipoDocumento
            Ndni = objExcel.Worksheets.Item("Hoja1").cells(cont, 7).value 'DNI
            NFechanac = objExcel.Worksheets.Item("Hoja1").cells(cont, 12).value 'FechaNac
            Nsexo = objExcel.Worksheets.Item("Hoja1").cells(cont, 8).value 'Sexo
            Npais = objExcel.Worksheets.Item("Hoja1").cells(cont, 9).value 'Pais

            ' Email, address and postal code default to "" when blank, so the Trim calls in the
            ' INSERT parameters never see Nothing.
            Nemail = objExcel.Worksheets.Item("Hoja1").cells(cont, 11).value 'email
            If Nemail Is Nothing Then
                Nemail = ""
            End If

            Ndireccion = objExcel.Worksheets.Item("Hoja1").cells(cont, 13).value 'Direccion
            If Ndireccion Is Nothing Then
                Ndireccion = ""
            End If

            Ncp = objExcel.Worksheets.Item("Hoja1").cells(cont, 14).value 'cp
            If Ncp Is Nothing Then
                Ncp = ""
            End If

            Nlocalidad = objExcel.Worksheets.Item("Hoja1").cells(cont, 15).value 'Localidad

            'Codigo del municipio
            Dim conexionmunicipio As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            conexionmunicipio.Open()
            If conexionmunicipio.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim codigomunicipio As String = ""
            Dim commandmun As SqlCommand = New SqlCommand("SELECT distinct FORMAT(MPCODPROV, '00') AS MPCODPROV ,FORMAT(MPCODMUCIP, '000') AS MPCODMUCIP
	                    ,FORMAT(MPCODPROV, '00') + FORMAT(MPCODMUCIP, '000') AS Codigomunp,MPMUNICIPIO
                        FROM SHERCOGESTIONHOTEL.dbo.MUNICIPIOS WHERE MPMUNICIPIO = @municipio", conexionmunicipio)
            ' If(Nlocalidad, "") passes an empty string when the cell is blank. The match is exact
            ' equality on MPMUNICIPIO, with case handled by the database collation.
            commandmun.Parameters.AddWithValue("@municipio", If(Nlocalidad, ""))
            Dim adapmun As SqlDataAdapter = New SqlDataAdapter(commandmun)
            Dim setmun As DataTable = New DataTable()
            commandmun.CommandTimeout = 100
            Try
                adapmun.Fill(setmun)
            Catch ex As Exception
                MsgBox("No se ha podido meter los municipios" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            conexionmunicipio.Close()
            Try
                ' When the lookup returns no rows, reading row 0 throws. The Catch then reports
                ' the municipality and ends the import through CerrarExcel. Rows inserted earlier
                ' in this loop remain in the database.
                codigomunicipio = Convert.ToString(setmun.Rows(0)("Codigomunp")).Trim
            Catch ex As Exception
                MsgBox("Municipio no encontrado " & Nlocalidad, MsgBoxStyle.Critical)
                CerrarExcel(hojaDeTrabajo, objExcel, conn)
                Exit Sub
            End Try

            If Nlocalidad Is Nothing Then
                Nlocalidad = ""
            End If

            Nprovincia = objExcel.Worksheets.Item("Hoja1").cells(cont, 16).value 'Provincia
            If Nprovincia Is Nothing Then
                Nprovincia = ""
            End If

            Ntelefono = objExcel.Worksheets.Item("Hoja1").cells(cont, 10).value 'Telefono
            If Ntelefono Is Nothing Then
                Ntelefono = ""
            End If

            ' The group is read from the fixed cell at row 2, column 6, so every guest in the
            ' import gets the same USGRUPO.
            Dim grupoexcel As String = objExcel.Worksheets.Item("Hoja1").cells(2, 6).value 'Grupo
            If grupoexcel Is Nothing Then
                grupoexcel = ""
            End If

            ' smenor is stored as USMENOR. When it is "1", it also switches the client lookup
            ' below from document number to full name.
            Dim valormenor As String = objExcel.Worksheets.Item("Hoja1").cells(cont, 18).value 'Juridico
            If valormenor Is Nothing Then
                smenor = "0"
            Else
                If valormenor.ToUpper = "S" Then
                    smenor = "1"
                Else
                    smenor = "0"
                End If
            End If

            ' The IDESP value is stored as USNUMSOPORTE. A blank cell becomes "" instead of
            ' Nothing.
            If objExcel.Worksheets.Item("Hoja1").cells(cont, 17).value Is Nothing Then 'ID ESP
                Nidesp = ""
            Else
                Nidesp = objExcel.Worksheets.Item("Hoja1").cells(cont, 17).value
            End If

            'Parentesco
            Dim codigoparentesco As String = ""
            ' A blank kinship cell gives the code "00". Otherwise the name must match PANOMBRE
            ' exactly, and a name with no match also gives "00".
            Dim Nparentesco As String = objExcel.Worksheets.Item("Hoja1").cells(cont, 19).value
            If Nparentesco Is Nothing Then
                codigoparentesco = "00"
            Else
                Dim connparentesco As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
                connparentesco.Open()
                If connparentesco.State = ConnectionState.Open Then

                Else
                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' The kinship name from column 19 is matched exactly against PANOMBRE, and the
                ' first matching PACODIGO is used as the code.
                Dim commandpar As SqlCommand = New SqlCommand("SELECT [PACODIGO],[PANOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOPARENTESCO] WHERE [PANOMBRE] = @parentesco", connparentesco)
                commandpar.Parameters.AddWithValue("@parentesco", Nparentesco)
                Dim adappar As SqlDataAdapter = New SqlDataAdapter(commandpar)
                Dim setpar As DataTable = New DataTable()
                commandpar.CommandTimeout = 100
                Try
                    adappar.Fill(setpar)
                Catch ex As Exception
                    MsgBox("No se ha podido meter los municipios" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                If setpar.Rows.Count > 0 Then
                    codigoparentesco = Convert.ToString(setpar.Rows(0)("PACODIGO")).Trim
                Else
                    codigoparentesco = "00"
                End If
                connparentesco.Close()
            End If

            ' After trimming and upper-casing, only "H" maps to 0 and "M" to 1, and any other
            ' value keeps the default 0. For document types, DNI maps to 2, NIE to 3 and PAS or
            ' Pasaporte to 4, and anything else keeps 2.
            Dim tipodocumento As String = "2"
            Dim codigosexo As String = "0"
            Select Case If(Nsexo, "").Trim.ToUpper
                Case "H"
                    codigosexo = 0
                Case "M"
                    codigosexo = 1
            End Select
            Select Case Ntipodocumento
                Case "DNI"
                    tipodocumento = 2
                Case "NIE"
                    tipodocumento = 3
                Case "PAS", "Pasaporte"
                    tipodocumento = 4
            End Select

            ' Names are upper-cased before nombrecompletomenor is built, so name lookups for
            ' flagged rows compare against the upper-cased values this import stores.
            Nnombre = Nnombre.ToUpper
            Napellido1 = Napellido1.ToUpper
            If Napellido2 Is Nothing Then
                Napellido2 = ""
            Else
                Napellido2 = Napellido2.ToUpper
            End If
            If Ndni Is Nothing Then
                Ndni = ""
            Else
                Ndni = Ndni.ToUpper
            End If

            Dim idcliente As String = ""

            'Fechas de la reserva
            Dim commandres As SqlCommand = New SqlCommand(" SELECT * FROM reservas where resid = @resid", conn)
            commandres.Parameters.AddWithValue("@resid", NreservaEX.Trim)
            Dim adapres As SqlDataAdapter = New SqlDataAdapter(commandres)
            Dim setres As DataTable = New DataTable()
            adapres.Fill(setres)
            If setres.Rows.Count = 0 Then
                MsgBox("No se ha podido encontrar la reserva " & NreservaEX.Trim, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                hojaDeTrabajo.Close()
                objExcel.Quit()

                ' Liberar memoria utilizada por Excel
                If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                hojaDeTrabajo = Nothing
                objExcel = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
                conn.Close()
                Exit Sub
            End If
            ' The date is converted to text in the current culture and cut to its first 10
            ' characters. With a day/month/year format that keeps the date and drops the time
            ' part, and the result is passed as text to DOFECHA.
            Dim fechaini As String = Mid(Convert.ToString(setres.Rows(0)("RESFECHAINI")), 1, 10)
            Dim fechafin As String = Mid(Convert.ToString(setres.Rows(0)("RESFECHAfin")), 1, 10)
            ' DateDiff counts whole days between the two date strings. For example, an end date
            ' four days after the start gives "4", which is stored as DODIAS.
            Dim dias As String = Mid(CStr(DateDiff("d", fechaini, fechafin)), 1, 10)

            'comprobar que el cliente no este registrado
            Dim nombretablaHabitaciones As String = " SELECT * FROM clientes where USDNI = @usdni and usreserva = @usreserva"
            ' Rows flagged "S" in column 18 are looked up by full name within the booking instead
            ' of by DNI. The name comes from the row's name and surnames joined with no
            ' separators, which is how the SQL side concatenates the rtrim'd columns.
            If smenor = "1" Then
                nombrecompletomenor = Nnombre.Trim & Napellido1.Trim & Napellido2.Trim
                nombretablaHabitaciones = " SELECT * FROM clientes where rtrim(USNOMBRE) + rtrim(USAPELLIDO1) + rtrim(USAPELLIDO2) = @nombre and usreserva = @usreserva"
            End If

            ' Both @usdni and @nombre are always added, so one command serves either query text.
            ' SQL Server ignores the parameter that the chosen text does not use.
            Dim command3 As SqlCommand = New SqlCommand(nombretablaHabitaciones, conn)
            command3.Parameters.AddWithValue("@usdni", Ndni.Trim)
            command3.Parameters.AddWithValue("@nombre", nombrecompletomenor.Trim)
            command3.Parameters.AddWithValue("@usreserva", Labelahidres.Text.Trim)
            Dim adap As SqlDataAdapter = New SqlDataAdapter(command3)
            Dim set3 As DataTable = New DataTable()

            adap.Fill(set3)


            ' No client with this document, or with this name for flagged rows, exists in the
            ' booking, so a new one is created. USESHUESPED is set to 1, which the guest grid
            ' query at the end filters on.
            If set3.Rows.Count = 0 Then
                Dim datoscliente As String = "insert into clientes (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA,
                USTELEFONOMOVIL, USEMAIL,  USTIPODOC, USGRUPO,  ussexo, uspais, USESHUESPED, USNUMSOPORTE,USRESERVA,USFECHANACIMIENTO,USPARENTESCO,USMENOR,USCODMUNIP)
                values(@nombre,@apellido1,@apellido2,@dni,@direccion,@cp
                ,@municipio,@provincia,@telefono,@email,@tipodoc,@grupo
                ,@sexo,@pais,1,@numsoporte,@reserva,@fechanac,@parentesco,@menor,@codmunip)"
                Dim command100 As SqlCommand = New SqlCommand(datoscliente, conn)
                command100.Parameters.AddWithValue("@nombre", Nnombre.Trim())
                command100.Parameters.AddWithValue("@apellido1", Napellido1.Trim())
                command100.Parameters.AddWithValue("@apellido2", Napellido2.Trim())
                command100.Parameters.AddWithValue("@dni", Ndni.Trim())
                command100.Parameters.AddWithValue("@direccion", Ndireccion.Trim())
                command100.Parameters.AddWithValue("@cp", Ncp.Trim())
                command100.Parameters.AddWithValue("@municipio", Nlocalidad.Trim())
                command100.Parameters.AddWithValue("@provincia", Nprovincia.Trim())
                command100.Parameters.AddWithValue("@telefono", Ntelefono.Trim())
                command100.Parameters.AddWithValue("@email", Nemail.Trim())
                command100.Parameters.AddWithValue("@tipodoc", tipodocumento)
                command100.Parameters.AddWithValue("@grupo", grupoexcel.Trim())
                command100.Parameters.AddWithValue("@sexo", codigosexo)
                command100.Parameters.AddWithValue("@pais", Npais.Trim())
                command100.Parameters.AddWithValue("@numsoporte", Nidesp.Trim())
                ' USRESERVA comes from Labelahidres, matching the lookup above. The next lookup
                ' can therefore find the row just inserted.
                command100.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim())
                command100.Parameters.AddWithValue("@fechanac", NFechanac.Trim())
                command100.Parameters.AddWithValue("@parentesco", codigoparentesco.Trim())
                command100.Parameters.AddWithValue("@menor", smenor.Trim())
                command100.Parameters.AddWithValue("@codmunip", codigomunicipio)
                Dim adap100 As SqlDataAdapter = New SqlDataAdapter(command100)
                Dim set100 As DataTable = New DataTable()
                command100.CommandTimeout = 100
                Try
                    ' Fill sends the INSERT to the server. No rows come back, so set100 stays
                    ' empty. Any SQL error ends the import and leaves earlier rows in place.
                    adap100.Fill(set100)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir el nuevo cliente desde el excel" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    hojaDeTrabajo.Close()
                    objExcel.Quit()

                    ' Liberar memoria utilizada por Excel
                    If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                    If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                    hojaDeTrabajo = Nothing
                    objExcel = Nothing
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    conn.Close()
                    Exit Sub
                End Try
                ' The new usid is read back with the same lookup used above and the booking,
                ' because the INSERT does not return it.
                Dim command0010 As SqlCommand = New SqlCommand(nombretablaHabitaciones, conn)
                command0010.Parameters.AddWithValue("@usdni", Ndni.Trim)
                command0010.Parameters.AddWithValue("@nombre", nombrecompletomenor.Trim)
                command0010.Parameters.AddWithValue("@usreserva", Labelahidres.Text.Trim)
                Dim adap0010 As SqlDataAdapter = New SqlDataAdapter(command0010)
                Dim set0010 As DataTable = New DataTable()
                adap0010.Fill(set0010)
                ' The first matching row supplies usid. If several clients share the same document
                ' or name in the booking, the first one returned is used.
                idcliente = Convert.ToString(set0010.Rows(0)("usid"))


            Else ' si existe el cliente
                ' An existing client is reused as is. Only a blank mobile phone is filled from the
                ' sheet, and all other stored fields keep their values.
                Dim valortecl As String = Convert.ToString(set3.Rows(0)("USTELEFONOMOVIL"))
                If valortecl.Trim = "" Then
                    Dim command8002 As SqlCommand = New SqlCommand(" update clientes set USTELEFONOMOVIL = @telefono where usid = @usid", conn)
                    command8002.Parameters.AddWithValue("@telefono", Ntelefono.Trim)
                    command8002.Parameters.AddWithValue("@usid", Convert.ToString(set3.Rows(0)("usid")))
                    Dim adap8002 As SqlDataAdapter = New SqlDataAdapter(command8002)
                    Dim set8002 As DataTable = New DataTable()
                    adap8002.Fill(set8002)
                End If
                idcliente = Convert.ToString(set3.Rows(0)("usid"))
            End If


            ' comprobar si ya esta asignado a la habitacion
            Dim nombretablaHabitaciones11 As String = "select * from DETALLEOCUPACION where DOIDCLIENTE = @idcliente and DONUMHABIACION = @habitacion"

            ' The occupancy check matches client and room only, not booking. An existing
            ' assignment of this client to this room skips the insert and the trace.
            Dim command31 As SqlCommand = New SqlCommand(nombretablaHabitaciones11, conn)
            command31.Parameters.AddWithValue("@idcliente", idcliente)
            command31.Parameters.AddWithValue("@habitacion", If(Ndocumento, ""))
            Dim adap1 As SqlDataAdapter = New SqlDataAdapter(command31)
            Dim set31 As DataTable = New DataTable()
            command31.CommandTimeout = 100
            Try
                adap1.Fill(set31)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar el cliente y la habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                hojaDeTrabajo.Close()
                objExcel.Quit()

                ' Liberar memoria utilizada por Excel
                If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                hojaDeTrabajo = Nothing
                objExcel = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
                conn.Close()
                Exit Sub
            End Try

            If set31.Rows.Count = 0 Then
                Dim consultaSQL2 As String
                ' The room assignment stores the client, the room from column 2, the booking from
                ' column 1, the booking start date and the stay length.
                consultaSQL2 = "insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO,DOFECHAEMP)
                        values (@idcliente,@habitacion,@reserva,
                        @fecha,@dias,@empleado,@fechaemp)"
                Dim command31a As SqlCommand = New SqlCommand(consultaSQL2, conn)
                command31a.Parameters.AddWithValue("@idcliente", idcliente)
                command31a.Parameters.AddWithValue("@habitacion", If(Ndocumento, ""))
                command31a.Parameters.AddWithValue("@reserva", NreservaEX.Trim)
                command31a.Parameters.AddWithValue("@fecha", fechaini)
                command31a.Parameters.AddWithValue("@dias", dias)
                ' The assignment records IDEmpleado, while the trace row below records
                ' UsuarioActivo.
                command31a.Parameters.AddWithValue("@empleado", Convert.ToString(LasVariables.IDEmpleado))
                command31a.Parameters.AddWithValue("@fechaemp", CStr(DateTime.Now))
                Dim adap1a As SqlDataAdapter = New SqlDataAdapter(command31a)
                Dim set31a As DataTable = New DataTable()
                command31a.CommandTimeout = 100
                Try
                    adap1a.Fill(set31a)
                Catch ex As Exception
                    MsgBox("No se ha podido asignar la habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    hojaDeTrabajo.Close()
                    objExcel.Quit()

                    ' Liberar memoria utilizada por Excel
                    If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                    If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                    hojaDeTrabajo = Nothing
                    objExcel = Nothing
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    conn.Close()
                    Exit Sub
                End Try
                ' nummenor counts new room assignments in this run. Rows whose client was already
                ' assigned to the room do not add to it, and that count drives both the progress
                ' bar and the final message.
                nummenor = nummenor + 1

                Dim consultaSQLtz As String
                ' Action code 3 is written with a note that the SQL side builds by appending the
                ' client id to a fixed text.
                consultaSQLtz = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                            values (@fecha,@empleado,@reserva,3,
                            'Asignado el cliente nº ' + @idcliente)"
                Dim commandtz As SqlCommand = New SqlCommand(consultaSQLtz, conn)
                commandtz.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                commandtz.Parameters.AddWithValue("@empleado", Convert.ToString(LasVariables.UsuarioActivo))
                commandtz.Parameters.AddWithValue("@reserva", NreservaEX.Trim)
                commandtz.Parameters.AddWithValue("@idcliente", idcliente)
                Dim adaptz As SqlDataAdapter = New SqlDataAdapter(commandtz)
                Dim settz As DataTable = New DataTable()
                commandtz.CommandTimeout = 100
                Try
                    adaptz.Fill(settz)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    hojaDeTrabajo.Close()
                    objExcel.Quit()

                    ' Liberar memoria utilizada por Excel
                    If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
                    If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
                    hojaDeTrabajo = Nothing
                    objExcel = Nothing
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    conn.Close()
                    Exit Sub
                End Try

            End If

            ProgressBarexcel.Value = nummenor

            ' The percentage is rounded by CLng. For example, 2 of 3 assignments give 66.67, shown
            ' as "67 %". When no row has a room, the loop does not run, so the division by a zero
            ' maximum is never reached.
            Labelporog.Text = CLng(ProgressBarexcel.Value * 100 / ProgressBarexcel.Maximum) & " %"
        Next

        ' The count reports room assignments made in this run, not rows read from the sheet.
        MsgBox(nummenor & " Huespedes importados", vbOKOnly)
        ProgressBarexcel.Visible = False
        Label4.Visible = False
        conn.Close()
        ' At this point the template has not been changed by this pass, so closing it needs no
        ' save.
        hojaDeTrabajo.Close()
        objExcel.Quit()

        ' Liberar memoria utilizada por Excel
        If System.Runtime.InteropServices.Marshal.IsComObject(hojaDeTrabajo) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(hojaDeTrabajo)
        If System.Runtime.InteropServices.Marshal.IsComObject(objExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
        hojaDeTrabajo = Nothing
        objExcel = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Me.Cursor = Cursors.Default

        'rellenar las habitaciones asociadas a una reserva
        Dim nombretablaHabitaciones0 As String = "SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @idreserva
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
        order by DRESHABITACION "
        ' After the import, the rooms of the booking in LasVariables.ahidreserva are reloaded.
        ' Ocupado starts at 0 for each room and is filled in by the colouring loop below.
        Dim command0 As SqlCommand = New SqlCommand(nombretablaHabitaciones0, conn)
        command0.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))
        Dim adap0 As SqlDataAdapter = New SqlDataAdapter(command0)
        Dim set0 As DataTable = New DataTable()
        command0.CommandTimeout = 100
        Try
            adap0.Fill(set0)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try
        Try
            DataGridViewahhabdisp.DataSource = set0
            ' The flag makes the extra column 0 (celdapch) get inserted only once across repeated
            ' imports. Every index used below is shifted by one because of that column.
            If contaCOM2h = 0 Then
                DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                contaCOM2h = 1
            End If
            ' Index 1 is DRESHABITACION, 2 HACAPACIDAD, 3 Ocupado, 4 DRESSUPLETORIA and 5
            ' DRESCUNA, in query order after the inserted column.
            DataGridViewahhabdisp.Columns.Item(1).HeaderText = "Habit"
            DataGridViewahhabdisp.Columns.Item(1).Width = 40
            DataGridViewahhabdisp.Columns.Item(2).HeaderText = "PAX"
            DataGridViewahhabdisp.Columns.Item(2).Width = 30
            DataGridViewahhabdisp.Columns.Item(3).HeaderText = "Ocp"
            DataGridViewahhabdisp.Columns.Item(3).Width = 30
            DataGridViewahhabdisp.Columns.Item(4).HeaderText = "Sup"
            DataGridViewahhabdisp.Columns.Item(4).Width = 30
            DataGridViewahhabdisp.Columns.Item(5).HeaderText = "Cun"
            DataGridViewahhabdisp.Columns.Item(5).Width = 30

            DataGridViewahhabdisp.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones asignadas a esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        'obtener huespedes con habitacion
        Dim nombretablaHabitaciones00 As String = "SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @idreserva and USESHUESPED=1
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre"
        ' The query returns one row per occupancy record of the booking for clients with
        ' USESHUESPED = 1. MAX(DRESPRECIO) with the GROUP BY keeps a price while avoiding repeated
        ' rows from the reservation-detail join.
        Dim command00 As SqlCommand = New SqlCommand(nombretablaHabitaciones00, conn)
        command00.Parameters.AddWithValue("@idreserva", Convert.ToString(LasVariables.ahidreserva))
        Dim adap00 As SqlDataAdapter = New SqlDataAdapter(command00)
        Dim set00 As DataTable = New DataTable()
        command00.CommandTimeout = 100
        Try
            adap00.Fill(set00)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewahhabconhuesp.DataSource = set00
            ' Same one-time insertion as for the rooms grid. Here celdapcho becomes column 0, and
            ' the thirteen query columns take indexes 1 to 13.
            If contaCOM2o = 0 Then
                DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)
                contaCOM2o = 1
            End If
            ' Visible columns are name (2), room (3), room type (4), date (7) and days (8). The
            ' client ids, occupancy ids, prices, bed and room types, usid and usdni stay hidden
            ' but remain available to other handlers.
            DataGridViewahhabconhuesp.Columns.Item(1).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(2).HeaderText = "Huésped"
            DataGridViewahhabconhuesp.Columns.Item(2).Width = 200
            DataGridViewahhabconhuesp.Columns.Item(3).HeaderText = "Habit"
            DataGridViewahhabconhuesp.Columns.Item(3).Width = 50
            DataGridViewahhabconhuesp.Columns.Item(4).HeaderText = "Tipo"
            DataGridViewahhabconhuesp.Columns.Item(4).Width = 150
            DataGridViewahhabconhuesp.Columns.Item(5).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(6).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(7).HeaderText = "Fecha"
            DataGridViewahhabconhuesp.Columns.Item(7).Width = 75
            DataGridViewahhabconhuesp.Columns.Item(8).HeaderText = "Días"
            DataGridViewahhabconhuesp.Columns.Item(8).Width = 35
            DataGridViewahhabconhuesp.Columns.Item(9).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(10).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(11).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(12).Visible = False
            DataGridViewahhabconhuesp.Columns.Item(13).Visible = False
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' For each room, contaidd counts the guests found in that room so far, and each match adds
        ' 1 to Ocupado. The colour follows the last comparison with capacity. With capacity 2, one
        ' guest gives orange, two end green, and three end red with Ocupado 3. A room with no
        ' guests keeps its default colour and Ocupado 0.
        Dim contaidd As Integer = 0
        For Each disp As DataGridViewRow In DataGridViewahhabdisp.Rows
            For Each ghh As DataGridViewRow In DataGridViewahhabconhuesp.Rows
                If disp.Cells("DRESHABITACION").Value = ghh.Cells("DONUMHABIACION").Value Then
                    contaidd = contaidd + 1
                    If disp.Cells("HACAPACIDAD").Value = contaidd Then
                        disp.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                        disp.Cells("Ocupado").Value = disp.Cells("Ocupado").Value + 1
                    End If
                    If disp.Cells("HACAPACIDAD").Value > contaidd Then
                        disp.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                        disp.Cells("Ocupado").Value = disp.Cells("Ocupado").Value + 1
                    End If
                    If disp.Cells("HACAPACIDAD").Value < contaidd Then
                        disp.Cells("DRESHABITACION").Style.BackColor = Color.Red
                        disp.Cells("Ocupado").Value = disp.Cells("Ocupado").Value + 1
                    End If
                End If
            Next
            contaidd = 0
        Next

        ' Moving focus to the picture box and clearing the first row's selection leaves the rooms
        ' grid with no row highlighted after the refresh.
        PictureBoxahsalir.Select()
        If Me.DataGridViewahhabdisp.Rows.Count > 0 Then
            Me.DataGridViewahhabdisp.Rows(0).Selected = False
        End If

        ' reajuste de alturas
        ' Sumar la altura de la cabecera
        Dim altocab As Integer
        ' altocab adds the header height to each row height, so the pending-guests grid is sized
        ' to show all its rows without a scroll bar. This grid is not reloaded in this handler, so
        ' it keeps its current rows.
        altocab = altocab + DataGridViewghhuesp.ColumnHeadersHeight

        For i As Integer = 0 To DataGridViewghhuesp.Rows.Count - 1 Step +1
            altocab = altocab + DataGridViewghhuesp.Rows(i).Height
        Next

        ' Establecer la altura del DataGridView
        DataGridViewghhuesp.Height = altocab

        PictureBoxahdesag.Visible = True
        PictureBoxbtnelim.Visible = True


        ' The assign button is shown only while the pending-guests grid has rows to assign.
        If DataGridViewghhuesp.Rows.Count > 0 Then
            PictureBoxahasig.Visible = True
        Else
            PictureBoxahasig.Visible = False
        End If


        Dim altocab11 As Integer
        ' The same height sum is applied to the guests-with-room grid, so its new rows all show
        ' without scrolling.
        altocab11 = altocab11 + DataGridViewahhabconhuesp.ColumnHeadersHeight


        For i As Integer = 0 To DataGridViewahhabconhuesp.Rows.Count - 1 Step +1
            altocab11 = altocab11 + DataGridViewahhabconhuesp.Rows(i).Height
        Next

        ' conn has served every query since the start of the insert pass and is closed only after
        ' the two final grids are filled from it.
        conn.Close()
        DataGridViewahhabconhuesp.Height = altocab11

    End Sub


End Class
