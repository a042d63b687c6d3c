' Imports a spreadsheet of foreign guests into a hotel reservation. The click handler opens a
' workbook with a fixed name from a folder the user picks, using Excel automation. It finds the
' data rows from row 9 down to two consecutive empty rows and checks each row against required
' cells and SQL Server lookup tables. Each failed check is recorded three ways: as message-box
' text, as an array entry and as a TError added to listaErrores, which is bound to a grid. If any
' message exists, nothing is written and the grid is exported to a new visible workbook; otherwise
' rooms are verified first, then each row inserts or reuses a client, places it in its room and
' logs a trace. The room and guest grids are then reloaded, and rooms are coloured by occupancy
' against capacity, while CerrarExcel gathers the close-and-release steps used by several failure
' exits inside the import loop.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports IbanNet
Imports System.Net.Mail
Imports System.Net.Http
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs validation and import in one pass on the UI thread, so the form does not respond until
    ''' it finishes. One Excel instance, one workbook and the connection conex are shared by the
    ''' validation phase and, when it finds nothing, by the import phase. Each failure branch after
    ''' Excel has started closes the workbook and quits Excel before leaving, so no hidden Excel
    ''' process is left behind by those exits.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Labelporog.Visible = True
        ProgressBarexcel.Visible = True
        ' Starting at MyComputer lets the dialog browse every drive; the chosen folder must
        ' contain the template under its exact file name.
        FolderBrowserDialogasg.RootFolder = Environment.SpecialFolder.MyComputer 'seleccione algunas de las carpetas posibles en tu ordenador
        FolderBrowserDialogasg.ShowNewFolderButton = True
        Dim LeerFolderasg As DialogResult = FolderBrowserDialogasg.ShowDialog
        ' Cancelling leaves the progress label and bar visible, because they were shown before the
        ' dialog opened.
        If LeerFolderasg = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim RutaSelecasg As String = FolderBrowserDialogasg.SelectedPath
        Me.Cursor = Cursors.WaitCursor
        Dim oApp As Excel.Application
        Dim oBook As Excel.Workbook
        Dim MisHojas As Excel.Worksheets
        ' The workbook name is fixed, so a template saved under any other name fails to open below
        ' and ends the handler with a message.
        Dim Archivoexcelplantext As String = FolderBrowserDialogasg.SelectedPath & "\" & "Plantilla viajeros extranjeros.xlsx"
        ' Starts a separate Excel instance owned by this handler. The branches that leave early
        ' must Quit it and release the COM reference, otherwise the Excel process keeps running in
        ' the background.
        oApp = New Excel.Application
        Try
            ' Any failure to open, such as a missing or locked file, goes to the Catch. That
            ' branch quits Excel before leaving; there is no workbook to close yet.
            oBook = oApp.Workbooks.Open(Archivoexcelplantext)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar la plantilla de extranjeros", vbCritical)
            oApp.Quit()
            If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oApp)
            Exit Sub
        End Try
        ' The source workbook stays hidden while it is read; only the error report workbook built
        ' later is made visible.
        oApp.Visible = False
        Dim lee As String = "0"
        ' contaexcel counts the rows that have a room number during the room check, and afterwards
        ' it becomes the upper bound of the import loop.
        Dim contaexcel As Integer = 0
        'comprobamos que tenga todos los datos
        Dim conex As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        ' conex serves every validation lookup and the client, occupancy and trace statements of
        ' the import. The country and relationship codes in the import use their own short-lived
        ' connections instead.
        conex.Open()
        If conex.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            ' Closing with False discards any change, so Excel never prompts to save the template.
            oBook.Close(False)
            oApp.Quit()
            'quitamos el oBook de la memoria
            If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
            If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
            oBook = Nothing
            oApp = Nothing
            ' Collect and WaitForPendingFinalizers after ReleaseComObject let the runtime drop any
            ' remaining COM wrappers, so the Excel process can end.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            Exit Sub
        End If
        ' errores holds every message joined by line feeds. Whether it is empty after the loop is
        ' the only thing that decides between the error report and the import.
        Dim errores As String = ""
        ' listadeerrores starts with indices 0 to 1000, and contlista is the next free index in
        ' it.
        Dim listadeerrores(1000) As String
        Dim contlista As Integer = 0
        ' The result grid is bound to listaErrores before any row is checked, so messages appear
        ' while validation runs.
        DataGridViewexcelres.DataSource = listaErrores
        'obtenemos de nuevo el libro
        Dim hoja1 As Excel.Worksheet = oBook.Sheets.Item(1)
        ' contafilas is the sheet row number of the last used row, not a row count. For example, a
        ' used range that starts at row 3 and spans 20 rows gives 22. hoja1 is the first sheet by
        ' position and is used only for this scan; later reads go through oApp.Worksheets by the
        ' sheet name Hoja1.
        Dim contafilas As Integer = hoja1.UsedRange.Rows(hoja1.UsedRange.Rows.Count).Row
        ' conta starts one row above the first data row and is raised at the top of each pass. It
        ' therefore equals the row being looked at, and after the loop it is the row where
        ' scanning stopped.
        Dim conta As Integer = 8
        Dim VACIO As Integer = 0
        Dim PRIMEROVACIO As Integer = -1
        ' Example: rows 9 to 12 filled and rows 13 and 14 empty stops at row 14 with conta 14 and
        ' VACIO 2. With no empty rows and contafilas 12, conta ends at 12 and VACIO at 0. Both
        ' cases leave 12 as the last data row. If contafilas is below 9 this loop does not run,
        ' and the later loops validate and import nothing.
        For fila = 9 To contafilas
            conta = conta + 1
            ' A single empty row between guests is tolerated, because VACIO drops back to 0 on the
            ' next filled row. Only two empty rows in a row end the data block.
            If IsRowEmptyfilas(fila, hoja1) Then
                VACIO = VACIO + 1
                If VACIO = 1 Then
                    PRIMEROVACIO = fila

                ElseIf VACIO = 2 Then
                    Exit For
                End If
            Else
                VACIO = 0
            End If
        Next
        Dim final As Integer = PRIMEROVACIO
        ' hab is 1 when column 18 holds S in either case. In that case a missing document number
        ' or document type is not reported, but every other check still applies.
        Dim hab As Integer = 0
        Dim SUPLE As String 'S
        ' Validation runs from row 9 to where the empty-row scan stopped, less the empty rows
        ' counted at that point, which is the last filled row.
        For TT = 9 To conta - VACIO
            ' Each row adds at most 18 messages, so keep room for them before checking it.
            ReDim Preserve listadeerrores(Math.Max(UBound(listadeerrores), contlista + 20))
            Dim nohab As String
            ' Column 18 is read as a String. An empty cell gives Nothing, which keeps hab at 0.
            SUPLE = oApp.Worksheets("Hoja1").cells(TT, 18).value
            If SUPLE Is Nothing Then
                hab = 0
            Else
                SUPLE = oApp.Worksheets("Hoja1").cells(TT, 18).value
                If SUPLE.ToUpper() = "S" Then
                    hab = 1
                Else
                    hab = 0
                End If
            End If

            ' Column 1 is the row's reservation number. Here it is only checked for presence; the
            ' room check before the import checks it against the database together with the room.
            Dim reserva As String = oApp.Worksheets("Hoja1").cells(TT, 1).value
            If reserva Is Nothing Then
                errores = errores & "En la linea " & TT & " no tiene nº de reserva" & vbLf

                ' listadeerrores is grown at the start of each row, so contlista stays within it.
                ' Each message goes to the message-box text, to the array and to listaErrores.
                listadeerrores(contlista) = "En la linea " & TT & " no tiene nº de reserva"
                ' The TError object carries the message in TipError, and that object is what the
                ' result grid shows.
                Dim terror As New TError
                terror.TipError = listadeerrores(contlista)
                listaErrores.Add(terror)
                ' Setting DataSource to Nothing and back makes the grid read listaErrores again,
                ' so the new message shows up at once.
                DataGridViewexcelres.DataSource = Nothing
                DataGridViewexcelres.DataSource = listaErrores
                contlista = contlista + 1
            End If

            ' Column 2 is the room number. A missing room also makes the test below false, so that
            ' row gets only these messages and none of the later checks.
            Dim numhab As String = oApp.Worksheets("hoja1").cells(TT, 2).value
            If numhab Is Nothing Then
                errores = errores & "En la linea " & TT & " no tiene nº de habitación" & vbLf

                listadeerrores(contlista) = "En la linea " & TT & " no tiene nº de habitación"
                Dim terror As New TError
                terror.TipError = listadeerrores(contlista)
                listaErrores.Add(terror)
                DataGridViewexcelres.DataSource = Nothing
                DataGridViewexcelres.DataSource = listaErrores
                contlista = contlista + 1
            End If

            ' entrada is compared late-bound: an empty cell counts as 0, and numeric text such as
            ' "101" is converted to a number. Only rows with a positive room number get the
            ' document, date, address, contact and name checks.
            Dim entrada As Object = oApp.Worksheets("hoja1").cells(TT, 2).value
            If entrada > 0 Then
                ' Only DNI and NIE have their number verified. PAS, or any other type, gets no
                ' number check here; the type itself is checked further down.
                Select Case oApp.Worksheets("hoja1").cells(TT, 6).value
                    Case "DNI"

                        Dim Dni As String = oApp.Worksheets("hoja1").cells(TT, 7).value
                        If Dni IsNot Nothing Then
                            Dim iderror As Boolean = IsError(oApp.Worksheets("hoja1").cells(TT, 7).value)
                            ' A DNI number is accepted only when CompruebaDNI returns exactly the
                            ' text it was given. Any difference between the returned text and the
                            ' cell text produces the incorrect DNI/NIE message.
                            Dim dnicorre As String = CompruebaDNI(oApp.Worksheets("hoja1").cells(TT, 7).value)
                            Dim dnicontrol As String = oApp.Worksheets("hoja1").cells(TT, 7).value
                            If dnicorre <> dnicontrol Then
                                errores = errores & "En la linea " & TT & " el DNI/NIE " & oApp.Worksheets("hoja1").cells(TT, 7).value & " no es correcto" & vbLf
                                listadeerrores(contlista) = "En la linea " & TT & " el DNI/NIE " & oApp.Worksheets("hoja1").cells(TT, 7).value & " no es correcto"
                                Dim terror As New TError
                                terror.TipError = listadeerrores(contlista)
                                listaErrores.Add(terror)
                                DataGridViewexcelres.DataSource = Nothing
                                DataGridViewexcelres.DataSource = listaErrores
                                contlista = contlista + 1
                            End If
                        Else
                            ' With hab at 1, a missing DNI number is allowed and produces no
                            ' message.
                            If hab = 0 Then
                                errores = errores & "En la linea " & TT & " falta el DNI/NIE" & vbLf

                                listadeerrores(contlista) = "En la linea " & TT & " falta el DNI/NIE"
                                Dim terror As New TError
                                terror.TipError = listadeerrores(contlista)
                                listaErrores.Add(terror)
                                DataGridViewexcelres.DataSource = Nothing
                                DataGridViewexcelres.DataSource = listaErrores
                                contlista = contlista + 1
                            End If
                        End If

                    Case "NIE"
                        Dim Dni As String = oApp.Worksheets("hoja1").cells(TT, 7).value
                        If Dni IsNot Nothing Then
                            ' NIE numbers are checked with CompruebaNIF under the same rule: the
                            ' returned text must equal the cell text.
                            Dim dnicorre As String = CompruebaNIF(oApp.Worksheets("hoja1").cells(TT, 7).value)
                            Dim dnicontrol As String = oApp.Worksheets("hoja1").cells(TT, 7).value
                            If dnicorre <> dnicontrol Then
                                errores = errores & "En la linea " & TT & " el DNI/NIE " & oApp.Worksheets("hoja1").cells(TT, 7).value & " no es correcto" & vbLf
                                listadeerrores(contlista) = "En la linea " & TT & " el DNI/NIE " & oApp.Worksheets("hoja1").cells(TT, 7).value & " no es correcto"
                                Dim terror As New TError
                                terror.TipError = listadeerrores(contlista)
                                listaErrores.Add(terror)
                                DataGridViewexcelres.DataSource = Nothing
                                DataGridViewexcelres.DataSource = listaErrores
                                contlista = contlista + 1
                            End If
                        Else
                            If hab = 0 Then
                                errores = errores & "En la linea " & TT & " falta el DNI/NIE" & vbLf
                                listadeerrores(contlista) = "En la linea " & TT & " falta el DNI/NIE"
                                Dim terror As New TError
                                terror.TipError = listadeerrores(contlista)
                                listaErrores.Add(terror)
                                DataGridViewexcelres.DataSource = Nothing
                                DataGridViewexcelres.DataSource = listaErrores
                                contlista = contlista + 1
                            End If
                        End If
                End Select
                ' Any exception raised inside this block adds one generic missing-data message for
                ' the row. The checks after the failing point are skipped for that row; an example
                ' is calling Trim on a sex cell that holds a number.
                Try
                    'comprobamos que la fecha de nacimiento sea una fecha
                    Dim DTI As Boolean = IsDate(oApp.Worksheets("hoja1").cells(TT, 12).value)
                    ' IsDate accepts a date-typed cell or text that parses as a date. An empty
                    ' birth date cell fails the test and is reported.
                    If DTI = False Then

                        errores = errores & "En la linea " & TT & " la fecha nacimiento " & oApp.Worksheets("hoja1").cells(TT, 12).value & " no es correcta" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " la fecha nacimiento " & oApp.Worksheets("hoja1").cells(TT, 12).value & " no es correcta"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    ' And evaluates both sides. With hab at 1, an empty type goes to the Else
                    ' branch; there the comparisons against an empty value are true, but hab stops
                    ' the message.
                    If oApp.Worksheets("hoja1").cells(TT, 6).value Is Nothing And hab = 0 Then
                        errores = errores & "En la linea " & TT & " el tipo de documento " & oApp.Worksheets("hoja1").cells(TT, 6).value & " no es correcto" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " el tipo de documento " & oApp.Worksheets("hoja1").cells(TT, 6).value & " no es correcto"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    Else
                        ' The only accepted types are DNI, NIE and PAS as written; a longer word
                        ' such as PASAPORTE is reported as incorrect.
                        If oApp.Worksheets("hoja1").cells(TT, 6).value <> "DNI" And oApp.Worksheets("hoja1").cells(TT, 6).value <> "NIE" And oApp.Worksheets("hoja1").cells(TT, 6).value <> "PAS" And hab = 0 Then
                            errores = errores & "En la linea " & TT & " el tipo de documento " & oApp.Worksheets("hoja1").cells(TT, 6).value & " no es correcto" & vbLf

                            listadeerrores(contlista) = "En la linea " & TT & " el tipo de documento " & oApp.Worksheets("hoja1").cells(TT, 6).value & " no es correcto"
                            Dim terror As New TError
                            terror.TipError = listadeerrores(contlista)
                            listaErrores.Add(terror)
                            DataGridViewexcelres.DataSource = Nothing
                            DataGridViewexcelres.DataSource = listaErrores
                            contlista = contlista + 1
                        End If
                    End If
                    ' Address, postal code, locality and province are each required and reported
                    ' separately when empty. Their content is not checked any further.
                    If oApp.Worksheets("hoja1").cells(TT, 13).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " la direccion " & oApp.Worksheets("hoja1").cells(TT, 13).value & " no es correcta" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " la direccion " & oApp.Worksheets("hoja1").cells(TT, 13).value & " no es correcta"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    If oApp.Worksheets("hoja1").cells(TT, 14).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " el codigo postal " & oApp.Worksheets("hoja1").cells(TT, 14).value & " no es correcto" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " el codigo postal " & oApp.Worksheets("hoja1").cells(TT, 14).value & " no es correcto"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    If oApp.Worksheets("hoja1").cells(TT, 15).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " la localidad " & oApp.Worksheets("hoja1").cells(TT, 15).value & " no es correcta" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " la localidad " & oApp.Worksheets("hoja1").cells(TT, 15).value & " no es correcta"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    If oApp.Worksheets("hoja1").cells(TT, 16).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " la provincia " & oApp.Worksheets("hoja1").cells(TT, 16).value & " no es correcta" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " la provincia " & oApp.Worksheets("hoja1").cells(TT, 16).value & " no es correcta"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If

                    ' Phone in column 10 and email in column 11 are alternatives: the row passes
                    ' when either one is filled, and only one message is given when both are
                    ' empty.
                    If oApp.Worksheets("hoja1").cells(TT, 10).value Is Nothing And oApp.Worksheets("hoja1").cells(TT, 11).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " no tiene teléfono o Email" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " no tiene teléfono o Email"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    ' An empty sex cell is reported here. A filled one must be M, H, m or h; any
                    ' other text is reported with its value.
                    If oApp.Worksheets("hoja1").cells(TT, 8).value Is Nothing Then
                        errores = errores & "En la linea " & TT & " el sexo no es correcto" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " el sexo no es correcto"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    Else
                        Dim sexo2 = oApp.Worksheets("hoja1").cells(TT, 8).value
                        If oApp.Worksheets("hoja1").cells(TT, 8).value.Trim <> "M" And oApp.Worksheets("hoja1").cells(TT, 8).value <> "H" And oApp.Worksheets("hoja1").cells(TT, 8).value.Trim <> "m" And oApp.Worksheets("hoja1").cells(TT, 8).value <> "h" Then

                            errores = errores & "En la linea " & TT & " el sexo " & oApp.Worksheets("hoja1").cells(TT, 8).value & " no es correcto" & vbLf
                            listadeerrores(contlista) = "En la linea " & TT & " el sexo " & oApp.Worksheets("hoja1").cells(TT, 8).value & " no es correcto"
                            Dim terror As New TError
                            terror.TipError = listadeerrores(contlista)
                            listaErrores.Add(terror)
                            DataGridViewexcelres.DataSource = Nothing
                            DataGridViewexcelres.DataSource = listaErrores
                            contlista = contlista + 1
                        End If
                    End If
                    ' An empty country cell compares equal to "" because Nothing equals the empty
                    ' string in Visual Basic. A filled cell must match a country name in
                    ' PAISESALFA. This check lets the import read the first row of the same lookup
                    ' without testing for it.
                    If oApp.Worksheets("hoja1").cells(TT, 9).value = "" Then
                        errores = errores & "En la linea " & TT & " falta pais de residencia" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " falta pais de residencia"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    Else
                        Dim cmdpaisv As New SqlCommand("SELECT [PALFA3] FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA] WHERE [PNOMBRE] = @pais", conex)
                        cmdpaisv.Parameters.AddWithValue("@pais", CStr(oApp.Worksheets("hoja1").cells(TT, 9).value))
                        Dim tblpaisv As New DataTable
                        Dim adipaisv As New SqlDataAdapter(cmdpaisv)
                        adipaisv.Fill(tblpaisv)
                        If tblpaisv.Rows.Count = 0 Then
                            errores = errores & "En la linea " & TT & " el pais " & oApp.Worksheets("hoja1").cells(TT, 9).value & " no es correcto" & vbLf
                            listadeerrores(contlista) = "En la linea " & TT & " el pais " & oApp.Worksheets("hoja1").cells(TT, 9).value & " no es correcto"
                            Dim terror As New TError
                            terror.TipError = listadeerrores(contlista)
                            listaErrores.Add(terror)
                            DataGridViewexcelres.DataSource = Nothing
                            DataGridViewexcelres.DataSource = listaErrores
                            contlista = contlista + 1
                        End If
                    End If
                    ' Because Nothing = "" is True, an empty first name or first surname is
                    ' reported. The second surname in column 5 is optional.
                    If oApp.Worksheets("hoja1").cells(TT, 3).value = "" Then
                        errores = errores & "En la linea " & TT & " falta el nombre" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " falta el nombre"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    If oApp.Worksheets("hoja1").cells(TT, 4).value = "" Then
                        errores = errores & "En la linea " & TT & " falta el 1º apellido" & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " falta el 1º apellido"
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                    ' The relationship in column 19 is optional. When present, it must be a name
                    ' in TIPOPARENTESCO, and the import relies on that to read its code from the
                    ' first result row.
                    Dim parentv As String = oApp.Worksheets("hoja1").cells(TT, 19).value
                    If parentv IsNot Nothing Then
                        Dim cmdparv As New SqlCommand("SELECT [PACODIGO] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOPARENTESCO] WHERE [PANOMBRE] = @parentesco", conex)
                        cmdparv.Parameters.AddWithValue("@parentesco", parentv)
                        Dim tblparv As New DataTable
                        Dim adiparv As New SqlDataAdapter(cmdparv)
                        adiparv.Fill(tblparv)
                        If tblparv.Rows.Count = 0 Then
                            errores = errores & "En la linea " & TT & " el parentesco " & parentv & " no es correcto" & vbLf
                            listadeerrores(contlista) = "En la linea " & TT & " el parentesco " & parentv & " no es correcto"
                            Dim terror As New TError
                            terror.TipError = listadeerrores(contlista)
                            listaErrores.Add(terror)
                            DataGridViewexcelres.DataSource = Nothing
                            DataGridViewexcelres.DataSource = listaErrores
                            contlista = contlista + 1
                        End If
                    End If
                Catch ex As Exception
                    errores = errores & "En la linea " & TT & " falta algun dato" & vbLf
                    listadeerrores(contlista) = "En la linea " & TT & " falta algun dato"
                    Dim terror As New TError
                    terror.TipError = listadeerrores(contlista)
                    listaErrores.Add(terror)
                    DataGridViewexcelres.DataSource = Nothing
                    DataGridViewexcelres.DataSource = listaErrores
                    contlista = contlista + 1
                End Try

                ' After the field checks, the row's document number is looked up among the clients
                ' already stored for the reservation shown in Labelahidres. A stored match whose
                ' name differs from the sheet is reported.
                Dim nomb As String = oApp.Worksheets("Hoja1").cells(TT, 3).value
                Dim ape1 As String = oApp.Worksheets("Hoja1").cells(TT, 4).value
                Dim ape2 As String = oApp.Worksheets("Hoja1").cells(TT, 5).value
                Dim dnihues As String = oApp.Worksheets("Hoja1").cells(TT, 7).value
                If ape2 Is Nothing Then
                    ape2 = ""
                End If
                If dnihues Is Nothing Then
                    dnihues = ""
                End If
                Dim cliente As String = If(nomb, "").Trim & " " & If(ape1, "").Trim & " " & ape2.Trim
                ' sexo here holds column 18, the same S marker as SUPLE, not the sex in column 8.
                ' Rows marked S skip the name comparison below.
                Dim sexo As String = oApp.Worksheets("Hoja1").cells(TT, 18).value
                If SUPLE Is Nothing Then
                    sexo = ""
                End If
                sexo = sexo.ToUpper
                ' Both lookup values are trimmed, and an empty document number is searched as an
                ' empty string.
                Dim cmddni As New SqlCommand(" SELECT * FROM clientes where USDNI = @dni and usreserva = @reserva", conex)
                cmddni.Parameters.AddWithValue("@dni", dnihues.Trim)
                cmddni.Parameters.AddWithValue("@reserva", Me.Labelahidres.Text.Trim)
                Dim adidni As New SqlDataAdapter(cmddni)
                Dim tbldni As New DataTable
                adidni.Fill(tbldni)
                ' The name comparison needs both a stored client with that number and no S marker.
                If tbldni.Rows.Count > 0 And sexo <> "S" Then
                    Dim nomc As String
                    nomc = Convert.ToString(tbldni.Rows(0).Item("USNOMBRE")).Trim & " " & Convert.ToString(tbldni.Rows(0).Item("USAPELLIDO1")).Trim & " " & Convert.ToString(tbldni.Rows(0).Item("USAPELLIDO2")).Trim
                    ' Names match when either full name contains the other, ignoring case. For
                    ' example, stored "AAA BBB" with "Aaa Bbb Ccc" in the sheet passes, while
                    ' stored "AAA CCC" with "Aaa Bbb" does not. The Then branch is empty, so only
                    ' a mismatch does anything.
                    If cliente.ToUpper.IndexOf(nomc.ToUpper, StringComparison.OrdinalIgnoreCase) >= 0 Or nomc.ToUpper.IndexOf(cliente.ToUpper.ToUpper, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    Else
                        errores = errores & "En la linea " & TT & " el huesped " & nomc & " con el DNI/NIF " & dnihues.Trim & " ya esta metido con ese nombre. El nombre del excel no es correcto " & cliente & vbLf
                        listadeerrores(contlista) = "En la linea " & TT & " el huesped " & nomc & " con el DNI/NIF " & dnihues.Trim & " ya esta metido con ese nombre. El nombre del excel no es correcto: " & cliente
                        Dim terror As New TError
                        terror.TipError = listadeerrores(contlista)
                        listaErrores.Add(terror)
                        DataGridViewexcelres.DataSource = Nothing
                        DataGridViewexcelres.DataSource = listaErrores
                        contlista = contlista + 1
                    End If
                End If

            End If
        Next
        ' A single message blocks the whole import. Nothing has been written to the database at
        ' this point, because the validation only reads.
        If errores <> "" Then
            MsgBox("Se han encontrado los siguientes errores:" & vbLf & vbLf & errores, vbCritical)
            conex.Close()
            Me.Cursor = Cursors.Default
            oBook.Close(False)
            oApp.Quit()
            'quitamos el oBook de la memoria
            If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
            If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
            oBook = Nothing
            oApp = Nothing
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            ' The wait cursor is set again because building the report starts another Excel
            ' instance.
            Me.Cursor = Cursors.WaitCursor
            'Creamos el libro en Excel
            Dim oApp5 As Excel.Application
            Dim oBook5 As Excel.Workbook
            Dim MisHojas5 As Excel.Worksheets
            ' The report goes into a new Excel instance and workbook. It is left open and visible
            ' for the user, so it is never quit here.
            oApp5 = New Excel.Application
            oBook5 = oApp5.Workbooks.Add
            ' Worksheets.Add inserts a new sheet into the new workbook, and that sheet receives
            ' the report.
            Dim oExcelvh As Excel.Worksheet = CType(oBook5.Worksheets.Add, Excel.Worksheet)
            Dim columnas5 As Integer
            Dim filas5 As Integer
            ' The counts come from the error grid, not from listadeerrores, so the report shows
            ' whatever listaErrores holds.
            columnas5 = DataGridViewexcelres.ColumnCount
            filas5 = DataGridViewexcelres.RowCount
            'recorremos todos las filas, y por cada fila todas las columnas
            'e imprimimos [nombre columna][numero fila]
            Dim contex As Integer = 1
            Dim contex2 As Integer
            ' Headers of visible columns go into row 7 from column A onward. contex advances only
            ' for visible columns, so hidden grid columns leave no gap.
            For z = 1 To columnas5
                If DataGridViewexcelres.Columns(z - 1).Visible = True Then
                    oExcelvh.Cells(7, contex) = DataGridViewexcelres.Columns(z - 1).HeaderText.ToString
                    oExcelvh.Cells(7, contex).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                    oExcelvh.Cells(7, contex).Font.Bold = True
                    contex = contex + 1
                End If

            Next
            'formateamos las columnas fila
            contex2 = 1
            ' Data starts in row 8, under the headers. contex2 goes back to 1 after each grid row,
            ' so each row starts again in column A.
            For fil = 0 To filas5 - 1
                For col = 0 To columnas5 - 1
                    If DataGridViewexcelres.Columns(col).Visible = True Then
                        oExcelvh.Cells(fil + 8, contex2) = DataGridViewexcelres.Rows(fil).Cells(col).Value
                        contex2 = contex2 + 1
                    End If

                Next
                contex2 = 1
            Next
            'formateamos la hoja de resultados
            oExcelvh.Rows(7).Font.Bold = 1
            oExcelvh.Rows(7).HorizontalAlignment = 3
            ' AutoFit runs after all data is written, so column widths fit the longest message.
            oExcelvh.Columns.AutoFit()
            Dim sf As Object = oExcelvh.Cells(1, 1)
            Dim wd As Double = sf.Offset(0, 1).Left - sf.Left

            Dim lf As Single = sf.Left + wd / 2 - 120
            If lf < 1 Then
                lf = 1
            End If
            Dim wt As Double = sf.Offset(1, 0).Top - sf.Top
            Dim tp As Single = sf.Top + wt / 2 - 77.5
            If tp < 1 Then
                tp = 1
            End If
            With oExcelvh.Cells(3, 4) 'ponemos las cabeceras de la tabla del listado temporal
                .Font.Bold = True
                .Font.Size = 24
                .WrapText = False
            End With
            ' Cell D3 is set to 24-point bold text without wrapping, and the report title is
            ' written to cell B4.
            oExcelvh.Cells(4, 2).value = "Listado errores del excel de la plantilla de hospedados"
            'insertamos la imagen
            Dim foto As String = System.IO.Path.Combine(Application.StartupPath, "logo.PNG")
            ' The logo resource is written to a PNG file beside the executable each time a report
            ' is built, because AddPicture takes a file path.
            My.Resources.Logo.Save(foto)

            ' The picture is placed 5 points from the sheet's top left corner at 100 by 80 points.
            ' Both flags are true, so it is linked to the file and also saved with the workbook.
            oExcelvh.Shapes.AddPicture(foto, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

            'abrimos el libro
            oApp5.Application.Visible = True
            ' Only the sheet and workbook references are released; Excel keeps running so the
            ' report stays open for the user.
            If Marshal.IsComObject(oExcelvh) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                           oExcelvh)
            If Marshal.IsComObject(oBook5) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                           oBook5)
            oExcelvh = Nothing
            oBook5 = Nothing
            oApp5 = Nothing
            Me.Cursor = Cursors.Default
        Else
            ' The import branch runs only when no message was produced, so every row read below
            ' has passed all checks. Several lookups below read the first result row without
            ' testing for it because of that.
            contlista = 0
            errores = ""
            'vemos que la habitacion pertenece a la misma reserva
            ' Only the rows validated above: the list ends at two empty rows, like the validation.
            For VACIO = 9 To conta - VACIO


                ' VACIO is reused as the row index. The loop bound was computed once, from the
                ' scan's values, before the first assignment, so reusing the variable does not
                ' change how many rows are checked.
                Dim numhab As Object = oApp.Worksheets("hoja1").cells(VACIO, 2).value
                ' Rows without a positive room number are skipped and are not counted in
                ' contaexcel.
                If numhab > 0 Then

                    Dim habi As String = oApp.Worksheets("hoja1").cells(VACIO, 2).value
                    Dim reser As String = oApp.Worksheets("hoja1").cells(VACIO, 1).value
                    contaexcel = contaexcel + 1

                    ' Each room must appear in the reservation details together with that row's
                    ' reservation number. This loop finishes before any insert, so the first row
                    ' that fails ends the import with nothing written.
                    Dim cmdhab As New SqlCommand(" SELECT * FROM DETALLERESERVAS where DRESHABITACION = @habitacion and DRESIDRESERVA = @reserva ", conex)
                    cmdhab.Parameters.AddWithValue("@habitacion", habi.Trim)
                    cmdhab.Parameters.AddWithValue("@reserva", reser.Trim)
                    Dim adiHAB As New SqlDataAdapter(cmdhab)
                    Dim tblhab As New DataTable
                    adiHAB.Fill(tblhab)
                    If tblhab.Rows.Count = 0 Then
                        MsgBox("No se ha podido encontrar la Habitación " & habi.Trim & " en esta reserva", vbCritical)
                        Me.Cursor = Cursors.Default
                        oBook.Close(False)
                        oApp.Quit()
                        'quitamos el oBook de la memoria
                        If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                        oBook)
                        If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                           oApp)
                        oBook = Nothing
                        oApp = Nothing
                        System.GC.Collect()
                        System.GC.WaitForPendingFinalizers()
                        conex.Close()
                        Exit Sub
                    End If
                End If
            Next
            ProgressBarexcel.Visible = True
            ProgressBarexcel.Maximum = contaexcel
            ' Adding 9 turns the count of rows with a room into the last row number plus one. For
            ' example, 3 such rows make the import loop read rows 9, 10 and 11.
            contaexcel = contaexcel + 9
            Dim NOMAG As String = ""
            Dim APAG1 As String = ""
            Dim APAG2 As String = ""
            Dim NIFAG As String = ""
            Dim DIRAG As String = ""
            Dim CPAG As String = ""
            Dim MUNIAG As String = ""
            Dim PROVIAG As String = ""
            Dim EMAILAG As String = ""
            Dim MOVILAG As String = ""
            Dim SEXOAG As String = ""
            Dim EMPLEADOAG As String = ""
            Dim HABITACIONAG As String = ""
            Dim FECHACGAG As String = ""
            Dim FECHASAAG As String = ""
            Dim DOCAG As String = ""
            Dim NACIONAGDETBD As String = ""
            Dim NACIOAG As String = ""
            Dim PAISAG As String = ""
            Dim NUMSOPAG As String = ""
            Dim FNAC As String = ""
            Dim SUPLEAG As String = ""
            Dim cont1 As Integer = 0
            ' Rows are imported in sheet order. Each row leads to one client, found or inserted,
            ' and to at most one new occupancy and one trace row.
            For VACIO = 9 To contaexcel - 1

                Dim reserva As String = oApp.Worksheets("Hoja1").cells(VACIO, 1).value
                ' FECHACGAG holds the reservation number from column 1. It is what the reservation
                ' lookup, the occupancy insert and the trace insert use.
                FECHACGAG = reserva

                Dim habitacion As String = oApp.Worksheets("Hoja1").cells(VACIO, 2).value
                HABITACIONAG = habitacion

                Dim nomb As String = oApp.Worksheets("Hoja1").cells(VACIO, 3).value
                NOMAG = nomb

                Dim apell1 As String = oApp.Worksheets("Hoja1").cells(VACIO, 4).value
                APAG1 = apell1

                Dim apell2 As String = oApp.Worksheets("Hoja1").cells(VACIO, 5).value
                APAG2 = apell2

                Dim tipodoc As String = oApp.Worksheets("Hoja1").cells(VACIO, 6).value
                DOCAG = tipodoc

                Dim Dni As String = oApp.Worksheets("Hoja1").cells(VACIO, 7).value
                NIFAG = Dni

                ' The birth date is kept as the cell's text and passed as text to the insert, so
                ' the database performs the conversion.
                Dim fenac As String = oApp.Worksheets("Hoja1").cells(VACIO, 12).value
                FNAC = fenac

                Dim sexo As String = oApp.Worksheets("Hoja1").cells(VACIO, 8).value
                SEXOAG = sexo

                Dim pais As String = oApp.Worksheets("Hoja1").cells(VACIO, 9).value
                NACIONAGDETBD = pais

                Dim email As String = oApp.Worksheets("Hoja1").cells(VACIO, 11).value
                EMAILAG = email
                If email Is Nothing Then
                    EMAILAG = ""
                End If

                Dim direccion As String = oApp.Worksheets("Hoja1").cells(VACIO, 13).value
                DIRAG = direccion
                If direccion Is Nothing Then
                    DIRAG = ""
                End If

                Dim cp As String = oApp.Worksheets("Hoja1").cells(VACIO, 14).value
                CPAG = cp
                If cp Is Nothing Then
                    CPAG = ""
                End If

                Dim localidad As String = oApp.Worksheets("Hoja1").cells(VACIO, 15).value
                MUNIAG = localidad
                'sacamos de que pais es
                Dim conexpa As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
                ' A new connection is opened for every row just to read the country code, and it
                ' is closed once the code is read. On failure CerrarExcel closes both this
                ' connection and conex.
                conexpa.Open()
                If conexpa.State = ConnectionState.Open Then
                Else
                    MsgBox("No se ha podido conectar al servidor", vbCritical)
                    CerrarExcel(oBook, oApp, conexpa, conex)
                    Exit Sub
                End If
                Dim codpais As String = ""
                Dim cmdSqlp As New SqlCommand("SELECT [PALFA3],[PNOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[PAISESALFA] WHERE [PNOMBRE] = @pais", conexpa)
                cmdSqlp.Parameters.AddWithValue("@pais", If(NACIONAGDETBD, ""))
                Dim adapterp As SqlDataAdapter = New SqlDataAdapter(cmdSqlp)
                Dim tablap As New DataTable
                cmdSqlp.CommandTimeout = 100
                Try
                    adapterp.Fill(tablap)
                Catch ex As Exception
                    MsgBox("No se ha podido meter los paises" & vbLf & ex.Message, vbCritical)
                    Me.Cursor = Cursors.Default
                    CerrarExcel(oBook, oApp, conexpa, conex)
                    Exit Sub
                End Try
                ' The first matching country is read without a row count check, because validation
                ' already found the name. The three-letter code in PALFA3, not the name, is what
                ' goes into uspais.
                codpais = Convert.ToString(tablap.Rows(0).Item("PALFA3")).Trim
                conexpa.Close()
                'fin de sacar de que pais es

                Dim nactext As String = oApp.Worksheets("Hoja1").cells(VACIO, 21).value
                NACIOAG = nactext
                If localidad Is Nothing Then
                    MUNIAG = ""
                End If

                Dim provincia As String = oApp.Worksheets("Hoja1").cells(VACIO, 16).value
                PROVIAG = provincia
                If provincia Is Nothing Then
                    PROVIAG = ""
                End If

                Dim movil As String = oApp.Worksheets("Hoja1").cells(VACIO, 10).value
                MOVILAG = movil
                If movil Is Nothing Then
                    MOVILAG = ""
                End If

                ' This reads the fixed cell at row 2, column 6, which is the same value for every
                ' guest. It is stored in USGRUPO, with an empty string when the cell is empty.
                Dim telef As String = oApp.Worksheets("Hoja1").cells(2, 6).value
                If telef Is Nothing Then
                    telef = ""
                End If

                ' SUPLEAG is "1" only for an S, in either case, in column 18, and "0" otherwise.
                ' It is stored in USMENOR and also switches the client lookup below to matching by
                ' name.
                SUPLEAG = "0"
                Dim supple As String = oApp.Worksheets("Hoja1").cells(VACIO, 18).value
                If supple Is Nothing Then
                    SUPLEAG = "0"
                Else
                    If supple.ToUpper = "S" Then
                        SUPLEAG = "1"
                    End If
                End If

                Dim numsup As String = oApp.Worksheets("Hoja1").cells(VACIO, 17).value
                NUMSOPAG = numsup
                If numsup Is Nothing Then
                    NUMSOPAG = ""
                End If

                Dim grado As String = ""
                Dim parentesco As String = oApp.Worksheets("Hoja1").cells(VACIO, 19).value
                If parentesco Is Nothing Then
                    ' Without a relationship, the code "00" is stored. Otherwise the PACODIGO for
                    ' the matching name is read through a connection opened just for this row.
                    grado = "00"
                Else
                    Dim conexpa2 As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
                    conexpa2.Open()
                    If conexpa2.State = ConnectionState.Open Then
                    Else
                        MsgBox("No se ha podido conectar al servidor", vbCritical)
                        CerrarExcel(oBook, oApp, conexpa2, conex)
                        Exit Sub
                    End If
                    Dim cmdSqlp2 As New SqlCommand("SELECT [PACODIGO],[PANOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOPARENTESCO] WHERE [PANOMBRE] = @parentesco", conexpa2)
                    cmdSqlp2.Parameters.AddWithValue("@parentesco", parentesco)
                    Dim adapterp2 As SqlDataAdapter = New SqlDataAdapter(cmdSqlp2)
                    Dim tablap2 As New DataTable
                    cmdSqlp2.CommandTimeout = 100
                    Try
                        adapterp2.Fill(tablap2)
                    Catch ex As Exception
                        MsgBox("No se ha podido meter los parentecos" & vbLf & ex.Message, vbCritical)
                        Me.Cursor = Cursors.Default
                        CerrarExcel(oBook, oApp, conexpa2, conex)
                        Exit Sub
                    End Try
                    ' The first matching row is read directly, because validation ensured that the
                    ' relationship name exists.
                    grado = Convert.ToString(tablap2.Rows(0).Item("PACODIGO")).Trim
                    conexpa2.Close()


                End If
                Dim ordenhues As String = "2" 'es el 2 que es 2 agregado
                ' "H" or "M" sets the sex code, ignoring case and surrounding spaces. Anything
                ' else keeps 0.
                Dim tipodeSexo As String = "0"
                If If(sexo, "").Trim.ToUpper = "H" Then
                    tipodeSexo = 0
                End If
                If If(sexo, "").Trim.ToUpper = "M" Then
                    tipodeSexo = 1
                End If

                ' The document type code stored in USTIPODOC is 2 for DNI, 3 for NIE and 4 for
                ' PAS. A row that got here with another type or an empty one, which the S marker
                ' allows, keeps the default 2. The Integer values are stored in the String as "2",
                ' "3" and "4".
                Select Case DOCAG
                    Case "DNI"
                        ordenhues = 2
                    Case "NIE"
                        ordenhues = 3
                    Case "PAS"
                        ordenhues = 4
                End Select
                ' Name and first surname are upper-cased without null checks because validation
                ' rejected empty ones. The second surname and the document number may be empty and
                ' become empty strings.
                NOMAG = NOMAG.ToUpper
                APAG1 = APAG1.ToUpper
                If APAG2 Is Nothing Then
                    APAG2 = ""
                Else
                    APAG2 = APAG2.ToUpper
                End If
                If NIFAG Is Nothing Then
                    NIFAG = ""
                Else
                    NIFAG = NIFAG.ToUpper
                End If

                Dim clienteid As String = ""
                ' The reservation record supplies the stay's dates for the occupancy row. If the
                ' reservation is missing, the import ends here, but clients and occupancies
                ' written for earlier rows stay in the database; nothing here undoes them.
                Dim cmdhab2 As New SqlCommand(" SELECT * FROM reservas where resid = @resid", conex)
                cmdhab2.Parameters.AddWithValue("@resid", FECHACGAG.Trim)
                Dim adihab2 As New SqlDataAdapter(cmdhab2)
                Dim tablahab2 As New DataTable
                adihab2.Fill(tablahab2)
                If tablahab2.Rows.Count = 0 Then
                    MsgBox("No se ha podido encontrar la reserva " & FECHACGAG.Trim, vbCritical)
                    Me.Cursor = Cursors.Default
                    oBook.Close()
                    oApp.Quit()
                    'quitamos el oBook de la memoria
                    If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
                    If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
                    oBook = Nothing
                    oApp = Nothing
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()

                    conex.Close()
                    Exit Sub
                End If
                ' FING and FSAL keep the first ten characters of each date's text, which is its
                ' date part when the text begins with a ten-character date. DateDiff("d") then
                ' counts the days between them; for example, a start and end three days apart give
                ' 3, stored in dias as text.
                Dim FING As String = Mid(Convert.ToString(tablahab2.Rows(0).Item("RESFECHAINI")), 1, 10)
                Dim FSAL As String = Mid(Convert.ToString(tablahab2.Rows(0).Item("RESFECHAfin")), 1, 10)
                Dim fecha1 As String = DateDiff("d", FING, FSAL)
                Dim dias As String = Mid(fecha1, 1, 10)
                ' By default the client is looked up by document number within the reservation
                ' shown in Labelahidres. That value can differ from the row's own reservation,
                ' which is used for the room and the occupancy.
                Dim cmd As New SqlCommand(" SELECT * FROM clientes where USDNI = @dni and usreserva = @reserva", conex)
                ' Rows marked "S" are matched by name instead of DNI, and that name comes from the
                ' row's own name cells. The stored columns are right-trimmed and
                ' joined without spaces, so "AAA" + "BBB" + "" gives "AAABBB".
                If SUPLEAG = "1" Then
                    Dim solonombre As String = NOMAG.Trim & APAG1.Trim & APAG2.Trim
                    cmd = New SqlCommand(" SELECT * FROM clientes where rtrim(USNOMBRE) + rtrim(USAPELLIDO1) + rtrim(USAPELLIDO2) = @nombre and usreserva = @reserva", conex)
                    cmd.Parameters.AddWithValue("@nombre", solonombre.Trim)
                End If
                ' @dni is added in both cases; the name-based query simply does not refer to it.
                cmd.Parameters.AddWithValue("@dni", NIFAG.Trim)
                cmd.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                Dim adi As New SqlDataAdapter(cmd)
                Dim tbl As New DataTable
                adi.Fill(tbl)
                If tbl.Rows.Count = 0 Then
                    ' Every new client is stored with USESHUESPED 1 and USCODMUNIP '00'. Its
                    ' reservation is the one in Labelahidres, the same value used to look it up.
                    Dim CINS12 As String = "insert into clientes (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA,
                USTELEFONOMOVIL, USEMAIL,  USTIPODOC, USGRUPO,  ussexo, uspais, USESHUESPED, USNUMSOPORTE,USRESERVA,USFECHANACIMIENTO,USPARENTESCO,USMENOR,USCODMUNIP)
                values(@nombre,@apellido1,@apellido2,@dni,@direccion,@cp
                ,@municipio,@provincia,@movil,@email,@tipodoc,@grupo
                ,@sexo,@pais,1,@numsoporte,@reserva,@fechanac,@parentesco,
                @menor,'00')"
                    Dim cmdB As New SqlCommand(CINS12, conex)
                    cmdB.Parameters.AddWithValue("@nombre", NOMAG.Trim)
                    cmdB.Parameters.AddWithValue("@apellido1", APAG1.Trim)
                    cmdB.Parameters.AddWithValue("@apellido2", APAG2.Trim)
                    cmdB.Parameters.AddWithValue("@dni", NIFAG.Trim)
                    cmdB.Parameters.AddWithValue("@direccion", DIRAG.Trim)
                    cmdB.Parameters.AddWithValue("@cp", CPAG.Trim)
                    cmdB.Parameters.AddWithValue("@municipio", MUNIAG.Trim)
                    cmdB.Parameters.AddWithValue("@provincia", PROVIAG.Trim)
                    cmdB.Parameters.AddWithValue("@movil", MOVILAG.Trim)
                    cmdB.Parameters.AddWithValue("@email", EMAILAG.Trim)
                    cmdB.Parameters.AddWithValue("@tipodoc", ordenhues)
                    cmdB.Parameters.AddWithValue("@grupo", telef.Trim)
                    cmdB.Parameters.AddWithValue("@sexo", tipodeSexo)
                    cmdB.Parameters.AddWithValue("@pais", codpais.Trim)
                    cmdB.Parameters.AddWithValue("@numsoporte", NUMSOPAG.Trim)
                    cmdB.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                    cmdB.Parameters.AddWithValue("@fechanac", FNAC.Trim)
                    cmdB.Parameters.AddWithValue("@parentesco", grado.Trim)
                    cmdB.Parameters.AddWithValue("@menor", SUPLEAG.Trim)
                    Dim adiB As New SqlDataAdapter(cmdB)
                    Dim tblB As New DataTable
                    cmdB.CommandTimeout = 100
                    Try
                        ' Fill is used to run the INSERT and returns no rows. A database error
                        ' goes to the Catch, which cleans up and ends the import.
                        adiB.Fill(tblB)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir el nuevo cliente desde el excel" & vbLf & ex.Message, vbCritical)
                        Me.Cursor = Cursors.Default
                        oBook.Close()
                        oApp.Quit()
                        'quitamos el oBook de la memoria
                        If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                        oBook)
                        If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                           oApp)
                        oBook = Nothing
                        oApp = Nothing
                        System.GC.Collect()
                        System.GC.WaitForPendingFinalizers()
                        conex.Close()
                        Exit Sub
                    End Try
                    ' usid is read back by DNI, reservation and name, so that set must identify the
                    ' row just inserted.
                    Dim cmd3 As New SqlCommand(" SELECT * FROM clientes where USDNI = @dni and usreserva = @reserva and rtrim(USNOMBRE) + rtrim(USAPELLIDO1) + rtrim(USAPELLIDO2) = @nombre", conex)
                    cmd3.Parameters.AddWithValue("@dni", NIFAG.Trim)
                    cmd3.Parameters.AddWithValue("@nombre", NOMAG.Trim & APAG1.Trim & APAG2.Trim)
                    cmd3.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                    Dim adi3 As New SqlDataAdapter(cmd3)
                    Dim tbl3 As New DataTable
                    adi3.Fill(tbl3)
                    clienteid = Convert.ToString(tbl3.Rows(0).Item("usid"))
                Else
                    ' For a client already on the reservation, only an empty mobile number is
                    ' filled in from the sheet. Name, address and all other stored data stay as
                    ' they were.
                    Dim tele As String = Convert.ToString(tbl.Rows(0).Item("USTELEFONOMOVIL"))
                    If tele.Trim = "" Then
                        Dim cmd5 As New SqlCommand(" update clientes set USTELEFONOMOVIL = @movil where usid = @usid", conex)
                        cmd5.Parameters.AddWithValue("@movil", MOVILAG.Trim)
                        cmd5.Parameters.AddWithValue("@usid", Convert.ToString(tbl.Rows(0).Item("usid")))
                        Dim adi5 As New SqlDataAdapter(cmd5)
                        Dim tbl5 As New DataTable
                        adi5.Fill(tbl5)
                    End If


                    clienteid = Convert.ToString(tbl.Rows(0).Item("usid"))
                End If
                'Aqui añadimos al cliente en la habitación seleccionada
                Dim cmd2 As New SqlCommand("select * from DETALLEOCUPACION where DOIDCLIENTE = @cliente and DONUMHABIACION = @habitacion", conex)
                ' A client is placed in a given room only once. An existing occupancy row for that
                ' client and room means nothing is inserted and the row is not counted.
                cmd2.Parameters.AddWithValue("@cliente", clienteid)
                cmd2.Parameters.AddWithValue("@habitacion", If(habitacion, ""))
                Dim adi2 As New SqlDataAdapter(cmd2)
                Dim tbl2 As New DataTable
                cmd2.CommandTimeout = 100
                Try
                    adi2.Fill(tbl2)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar el cliente y la habitación" & vbLf & ex.Message, vbCritical)
                    Me.Cursor = Cursors.Default
                    oBook.Close()
                    oApp.Quit()
                    'quitamos el oBook de la memoria
                    If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                        oBook)
                    If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                           oApp)
                    oBook = Nothing
                    oApp = Nothing
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()
                    conex.Close()
                    Exit Sub
                End Try

                If tbl2.Rows.Count = 0 Then
                    ' The occupancy row takes the reservation from the sheet, the start date and
                    ' day count from the reservation record, the employee from IDEmpleado and the
                    ' current time as text.
                    Dim cmd3 As New SqlCommand("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO,DOFECHAEMP)
                        values (@cliente,@habitacion,@reserva,
                        @fecha,@dias,@empleado,@fechaemp)", conex)
                    cmd3.Parameters.AddWithValue("@cliente", clienteid)
                    cmd3.Parameters.AddWithValue("@habitacion", If(habitacion, ""))
                    cmd3.Parameters.AddWithValue("@reserva", FECHACGAG.Trim)
                    cmd3.Parameters.AddWithValue("@fecha", FING)
                    cmd3.Parameters.AddWithValue("@dias", dias)
                    cmd3.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
                    cmd3.Parameters.AddWithValue("@fechaemp", CStr(DateTime.Now))
                    Dim adi3 As New SqlDataAdapter(cmd3)
                    Dim tbl3 As New DataTable
                    cmd3.CommandTimeout = 100
                    Try
                        adi3.Fill(tbl3)
                    Catch ex As Exception
                        MsgBox("No se ha podido asignar la habitación" & vbLf & ex.Message, vbCritical)
                        Me.Cursor = Cursors.Default
                        oBook.Close()
                        oApp.Quit()
                        'quitamos el oBook de la memoria
                        If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
                        If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
                        oBook = Nothing
                        oApp = Nothing
                        System.GC.Collect()
                        System.GC.WaitForPendingFinalizers()
                        conex.Close()
                        Exit Sub
                    End Try
                    ' cont1 counts only newly assigned guests. It drives both the progress bar and
                    ' the count in the closing message.
                    cont1 = cont1 + 1
                    ' Each new assignment is logged with action 3 and an observation built in SQL
                    ' by appending the client id. The employee recorded here is UsuarioActivo,
                    ' while the occupancy row records IDEmpleado.
                    Dim cmd4 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                            values (@fecha,@empleado,@reserva,3,
                            'Asignado el cliente nº ' + @cliente)", conex)
                    cmd4.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
                    cmd4.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                    cmd4.Parameters.AddWithValue("@reserva", FECHACGAG.Trim)
                    cmd4.Parameters.AddWithValue("@cliente", clienteid)
                    Dim adi4 As New SqlDataAdapter(cmd4)
                    Dim tbl4 As New DataTable
                    cmd4.CommandTimeout = 100
                    Try
                        adi4.Fill(tbl4)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
                        Me.Cursor = Cursors.Default
                        oBook.Close()
                        oApp.Quit()
                        'quitamos el oBook de la memoria
                        If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
                        If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
                        oBook = Nothing
                        oApp = Nothing
                        System.GC.Collect()
                        System.GC.WaitForPendingFinalizers()
                        conex.Close()
                        Exit Sub
                    End Try
                End If
                ProgressBarexcel.Value = cont1
                ' The percentage is cont1 over the number of rows with a room. For example, 2 new
                ' assignments out of 3 rows give 66.67, which CLng rounds to 67. Rows that were
                ' already assigned do not advance the bar, so it can finish below 100.
                Labelporog.Text = (CLng((ProgressBarexcel.Value * 100) / ProgressBarexcel.Maximum)) & " %"
            Next
            ' The number shown is cont1, so rows whose client was already in that room are not
            ' included in it.
            MsgBox(cont1 & " Huespedes importados")
            ProgressBarexcel.Visible = False
            Label4.Visible = False
            ' conex is closed here but still used below. SqlDataAdapter.Fill opens a closed
            ' connection for its query and closes it again afterwards.
            conex.Close()

            'cerramos el excel
            oBook.Close()
            oApp.Quit()
            'quitamos el oBook de la memoria
            If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                            oBook)
            If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(
                               oApp)
            oBook = Nothing
            oApp = Nothing
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()

            Me.Cursor = Cursors.Default


            'Aqui obtenemos las habitaciones de la reserva en la que se ha hecho click
            Dim cmdahab As New SqlCommand("SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @idreserva
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
        order by DRESHABITACION ", conex)
            ' Both grids are refreshed from ahidreserva, not from the reservation numbers in the
            ' sheet. Ocupado comes back as 0 for every room and is filled in by the colouring
            ' loop.
            cmdahab.Parameters.AddWithValue("@idreserva", Convert.ToString(ahidreserva))
            Dim cmd11 As SqlDataAdapter = New SqlDataAdapter(cmdahab)
            Dim table As New DataTable
            cmdahab.CommandTimeout = 100
            Try
                cmd11.Fill(table)

            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                DataGridViewahhabdisp.DataSource = table
                ' The checkbox column celdapch is inserted only on the first load, tracked by
                ' contaCOM2h. Because it sits at index 0, the query's columns are addressed from
                ' index 1: Habit, PAX, Ocp, Sup and Cun.
                If contaCOM2h = 0 Then
                    DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                    contaCOM2h = 1
                End If
                DataGridViewahhabdisp.Columns(1).HeaderText = "Habit"
                DataGridViewahhabdisp.Columns(1).Width = 40
                DataGridViewahhabdisp.Columns(2).HeaderText = "PAX"
                DataGridViewahhabdisp.Columns(2).Width = 30
                DataGridViewahhabdisp.Columns(3).HeaderText = "Ocp"
                DataGridViewahhabdisp.Columns(3).Width = 30
                DataGridViewahhabdisp.Columns(4).HeaderText = "Sup"
                DataGridViewahhabdisp.Columns(4).Width = 30
                DataGridViewahhabdisp.Columns(5).HeaderText = "Cun"
                DataGridViewahhabdisp.Columns(5).Width = 30
                DataGridViewahhabdisp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridViewahhabdisp.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                DataGridViewahhabdisp.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridViewahhabdisp.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Catch ex As Exception
                MsgBox("No se ha podido obtener las habitaciones asignadas a esta reserva" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            'Aqui obtenemos todas las personas que se han añadido a esta reserva
            Dim cmdahhh As New SqlCommand("SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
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
        order by DONUMHABIACION,nombre", conex)
            ' try_CAST turns the room into an integer so the guest list sorts by room number. MAX
            ' on the price, together with the GROUP BY, keeps one row per occupancy when the
            ' reservation details hold several prices for it.
            cmdahhh.Parameters.AddWithValue("@idreserva", Convert.ToString(ahidreserva))
            Dim cmdahhhh As SqlDataAdapter = New SqlDataAdapter(cmdahhh)
            Dim tableh As New DataTable
            cmdahhh.CommandTimeout = 100
            Try
                cmdahhhh.Fill(tableh)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                DataGridViewahhabconhuesp.DataSource = tableh
                ' The checkbox column is inserted once in the same way, tracked by contaCOM2o.
                ' With it at index 0, the query's thirteen columns sit at 1 to 13, and only name,
                ' room, type, date and days stay visible beside it.
                If contaCOM2o = 0 Then
                    DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)
                    contaCOM2o = 1
                End If
                DataGridViewahhabconhuesp.Columns(1).Visible = False
                DataGridViewahhabconhuesp.Columns(2).HeaderText = "Huésped"
                DataGridViewahhabconhuesp.Columns(2).Width = 200
                DataGridViewahhabconhuesp.Columns(3).HeaderText = "Habit"
                DataGridViewahhabconhuesp.Columns(3).Width = 50
                DataGridViewahhabconhuesp.Columns(4).HeaderText = "Tipo"
                DataGridViewahhabconhuesp.Columns(4).Width = 150
                DataGridViewahhabconhuesp.Columns(5).Visible = False
                DataGridViewahhabconhuesp.Columns(6).Visible = False

                DataGridViewahhabconhuesp.Columns(7).HeaderText = "Fecha"
                DataGridViewahhabconhuesp.Columns(7).Width = 75
                DataGridViewahhabconhuesp.Columns(8).HeaderText = "Días"
                DataGridViewahhabconhuesp.Columns(8).Width = 35
                DataGridViewahhabconhuesp.Columns(9).Visible = False
                DataGridViewahhabconhuesp.Columns(10).Visible = False
                DataGridViewahhabconhuesp.Columns(11).Visible = False
                DataGridViewahhabconhuesp.Columns(12).Visible = False
                DataGridViewahhabconhuesp.Columns(13).Visible = False

            Catch ex As Exception
                MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            'AHORA recorremos las habitaciones y los huéspedes para ver por cada una, cuales huéspedes hay en ella
            Dim ratrhh As Integer = 0


            ' For each room, ratrhh counts its guests, and the colour is reset at every match by
            ' comparing with the capacity. The last colour is green when guests equal capacity,
            ' orange when there are fewer and red when there are more; with capacity 2, one guest
            ' leaves orange, two leave green and three leave red. Ocupado ends equal to the number
            ' of guests, and rooms without guests keep their default look.
            For Each lifilas As DataGridViewRow In DataGridViewahhabdisp.Rows
                Dim Column1Ratp = lifilas.Cells("DRESHABITACION").Value
                Dim Column2Ratp = lifilas.Cells("HACAPACIDAD").Value
                For Each lifilas2 As DataGridViewRow In DataGridViewahhabconhuesp.Rows
                    ' Values are compared late-bound, so a room stored as text still matches the
                    ' integer room from the guest query when their numbers agree.
                    If lifilas.Cells("DRESHABITACION").Value = lifilas2.Cells("DONUMHABIACION").Value Then
                        ratrhh = ratrhh + 1
                        If lifilas.Cells("HACAPACIDAD").Value = ratrhh Then
                            lifilas.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                            lifilas.Cells("Ocupado").Value = lifilas.Cells("Ocupado").Value + 1
                        End If
                        If lifilas.Cells("HACAPACIDAD").Value > ratrhh Then
                            lifilas.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                            lifilas.Cells("Ocupado").Value = lifilas.Cells("Ocupado").Value + 1
                        End If
                        If lifilas.Cells("HACAPACIDAD").Value < ratrhh Then
                            lifilas.Cells("DRESHABITACION").Style.BackColor = Color.Red
                            lifilas.Cells("Ocupado").Value = lifilas.Cells("Ocupado").Value + 1
                        End If
                    End If
                Next
                ' ratrhh goes back to zero so the next room starts counting from nothing.
                ratrhh = 0
            Next

            ' Moving focus to the exit picture and clearing the first row's selection leaves no
            ' room highlighted after the refresh.
            PictureBoxahsalir.Select()
            If DataGridViewahhabdisp.Rows.Count > 0 Then
                DataGridViewahhabdisp.Rows(0).Selected = False
            End If
            Dim wi As Integer = 0
            ' DataGridViewghhuesp is only resized here, not reloaded, so its height covers
            ' whatever rows it already holds.
            wi = wi + DataGridViewghhuesp.ColumnHeadersHeight
            'Recorremos las filas será la suma de todas las alturas de las filas
            Dim ca As Integer = DataGridViewghhuesp.Rows.Count - 1
            For v = 0 To ca
                wi = wi + DataGridViewghhuesp.Rows(v).Height
            Next

            'Le sumamos  el tamaño del cabezote de columna
            'El resultado se lo damos al grid, de esta manera siempre mostrara todas las filas
            DataGridViewghhuesp.Height = wi
            PictureBoxahdesag.Visible = True
            PictureBoxbtnelim.Visible = True
            ' The assign picture is shown only while DataGridViewghhuesp has rows.
            If DataGridViewghhuesp.Rows.Count > 0 Then
                PictureBoxahasig.Visible = True
            Else
                PictureBoxahasig.Visible = False
            End If

            Dim hei As Integer = 0
            hei = hei + DataGridViewahhabconhuesp.ColumnHeadersHeight
            'Recorremos las filas será la suma de todas las alturas de las filas
            Dim cantidad As Integer = DataGridViewahhabconhuesp.Rows.Count - 1
            For i = 0 To cantidad
                hei = hei + DataGridViewahhabconhuesp.Rows(i).Height
            Next
            'Le sumamos  el tamaño del cabezote de columna
            'El resultado se lo damos al grid, de esta manera siempre mostrara todas las filas
            conex.Close()
            ' The guest grid gets the same full-height sizing, applied after the connection is
            ' closed.
            DataGridViewahhabconhuesp.Height = hei
        End If

    End Sub

    ''' <summary>
    ''' Shared cleanup for failures inside the import loop. It closes the workbook without saving,
    ''' quits Excel, releases both COM references and closes every connection it receives, so
    ''' callers pass both the per-row connection and conex. Unlike the inline cleanups, it neither
    ''' clears the references nor forces a collection, and each caller exits right after calling it.
    ''' </summary>
    Private Sub CerrarExcel(oBook As Excel.Workbook, oApp As Excel.Application, ParamArray conexiones() As SqlConnection)
        Me.Cursor = Cursors.Default
        oBook.Close(False)
        oApp.Quit()
        'quitamos el oBook de la memoria
        If Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oBook)
        If Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oApp)
        ' ParamArray lets a caller pass any number of connections, and Close on a connection that
        ' is already closed does not raise an error.
        For Each conexion As SqlConnection In conexiones
            conexion.Close()
        Next
    End Sub

End Class
