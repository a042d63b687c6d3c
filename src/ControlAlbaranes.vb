' Searches the albaran lines stored in PEDIDOS by date range and by optional albaran, supplier and
' product, shows them in DataGridViconalb, narrows the shown rows with text filters, and exports
' the grid to an Excel sheet. Load fills the supplier and product combos. The search click picks a
' grouped or a line-by-line query from CheckBoxagrupalba and fills one of two form-level tables.
' The four filter text boxes then set DefaultView.RowFilter on whichever of those tables the
' checkbox points to. Each database step opens and closes its own connection.
Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports Excel = Microsoft.Office.Interop.Excel
Public Class ControlAlbaranes
    ''' <summary>
    ''' Holds only a reference to whatever table the grid is bound to, so the next search can empty
    ''' it before querying again.
    ''' </summary>
    Dim dtLimpia As DataTable = New DataTable()
    ''' <summary>
    ''' Line-by-line search results; the filter handlers apply RowFilter to this table while
    ''' CheckBoxagrupalba is unchecked.
    ''' </summary>
    Dim dt22syfhorfbXat As DataTable = New DataTable()
    ''' <summary>
    ''' One-row-per-albaran search results; the filter handlers target this table while
    ''' CheckBoxagrupalba is checked.
    ''' </summary>
    Dim dt22syfhorfbXat2 As DataTable = New DataTable()

    Private Sub ControlAlbaranes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Open failures are swallowed and the State check below decides, so any failure ends in
        ' the same "cannot connect" message.
        Dim connection As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            connection.Open()
        Catch ex As Exception
        End Try
        If connection.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Feeds the supplier combo, whose PROID value becomes the @proveedor parameter of a
        ' search.
        Dim strselect As String = "SELECT [PROID],[PRONOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[PROVEEDORES] order by [PRONOMBRE]"
        Dim command As SqlCommand = New SqlCommand(strselect, connection)
        Dim da As SqlDataAdapter = New SqlDataAdapter(command)
        Dim dt As DataTable = New DataTable
        command.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de proveedores" & vbLf & ex.Message, MsgBoxStyle.Critical)
            connection.Close()
            Exit Sub
        End Try


        ' A bound combo's Items collection cannot be cleared while DataSource is set, so unbinding
        ' has to come first.
        ComboBoxprovc.DataSource = Nothing
        ComboBoxprovc.Items.Clear()

        With ComboBoxprovc
            .DataSource = dt
            .DisplayMember = "PRONOMBRE"
            .ValueMember = "PROID"
            ' Leaves the combo blank after binding; the search treats blank text as "no supplier
            ' filter".
            .Text = ""
        End With

        ' PRPESO is converted to text so that + concatenates instead of trying to add numbers.
        ' Because every join is an inner join, a product lacking a category, family, weight-type
        ' or unit row is left out of the list.
        Dim cadena As String = "SELECT PRID,PRNOMBRE + '-' + PCNOMBRE + '-' + PENOMBRE + '-' + CONVERT(VARCHAR(50), PRPESO) + '-' + PPTIPOPESO as Nombre
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS
        inner join PEDIDOSCATEGORIA on PRIDCATEGORIA = PCID
        inner join PEDIDOSFAMILIA on PRIDFAMILIA = PFID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        order by PRNOMBRE"
        Dim command2 As SqlCommand = New SqlCommand(cadena, connection)
        Dim da2 As SqlDataAdapter = New SqlDataAdapter(command2)
        Dim dt2 As DataTable = New DataTable

        command2.CommandTimeout = 100

        Try
            da2.Fill(dt2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf & ex.Message, MsgBoxStyle.Critical)
            connection.Close()
            Exit Sub
        End Try

        ComboBoxalbprod.DataSource = Nothing
        ComboBoxalbprod.Items.Clear()

        With ComboBoxalbprod
            .DataSource = dt2
            .DisplayMember = "Nombre"
            .ValueMember = "PRID"
            .Text = ""
        End With
        ' Reached only when both lists loaded; each failure path above closes the connection
        ' itself before leaving.
        connection.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Emptying the bound table clears the grid at once, even if the connection or query below
        ' then fails. Before the first search the grid has no source and this is skipped.
        dtLimpia = DataGridViconalb.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        Dim connection As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            connection.Open()
        Catch ex As Exception
        End Try
        If connection.State = ConnectionState.Open Then
            ' The wait cursor is set only after a successful open, so the failed-connection exit
            ' leaves the cursor unchanged.
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim provcid As String = ""
        Dim prodid As String = ""
        ' A typed text that matches no item can leave SelectedValue as Nothing; the If(..., "") on
        ' the parameters turns that into an empty string.
        If Not ComboBoxalbprod.Text = "" Then
            prodid = ComboBoxalbprod.SelectedValue
        End If

        If Not ComboBoxprovc.Text = "" Then
            provcid = ComboBoxprovc.SelectedValue
        End If
        ' Each optional clause is appended only when its control holds non-blank text. All five
        ' parameters are still added to the command every time, and any the SQL text does not
        ' reference is simply not used.
        Dim albprov As String = ""
        If TextBoxalbaranc.Text.Trim = "" Then
            albprov = ""
        Else
            albprov = " AND PDALBARAN = @albaran"
        End If
        Dim provprov As String = ""
        If ComboBoxprovc.Text.Trim = "" Then
            provprov = ""
        Else
            provprov = "  and PDIDPROVEEDOR = @proveedor"
        End If
        Dim provprod As String = ""
        If ComboBoxalbprod.Text.Trim = "" Then
            provprod = ""
        Else
            provprod = "  and PRID = @producto"
        End If
        ' Both branches share the same WHERE clauses and parameters; only the columns, grouping
        ' and target table differ.
        If CheckBoxagrupalba.Checked = True Then
            Dim Query2 As String = "SELECT distinct PDALBARAN,PRONOMBRE,CAST(sum(PDCANTIDAD * PDPRECIO) AS DECIMAL(10, 2)) AS  total,PDFECHA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PROVEEDORES on PDIDPROVEEDOR = PROID
        inner join SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS on PDIDPRODUCTO = PRID
        where (PDFECHA >= @desde and PDFECHA <= @hasta) " & albprov & " " & provprov & " " & provprod & "
        group by PDALBARAN,PRONOMBRE,PDFECHA
        order by PRONOMBRE"

            Dim CmdBds2 As SqlCommand = New SqlCommand(Query2, connection)
            ' Only the date part of the picker value is sent as a date, which drops the time.
            CmdBds2.Parameters.AddWithValue("@desde", DateTimePickeralbdes.Value.Date)
            CmdBds2.Parameters.AddWithValue("@hasta", DateTimePickeralbhas.Value.Date)
            CmdBds2.Parameters.AddWithValue("@albaran", TextBoxalbaranc.Text.Trim)
            CmdBds2.Parameters.AddWithValue("@proveedor", If(provcid, ""))
            CmdBds2.Parameters.AddWithValue("@producto", If(prodid, ""))
            Dim cmdBD2 As SqlDataAdapter = New SqlDataAdapter(CmdBds2)
            CmdBds2.CommandTimeout = 1000
            Try
                ' Fill appends to whatever rows the table already holds, so the table is cleared
                ' first. Any leftover filter is dropped too, so the new results all show.
                dt22syfhorfbXat2.Clear()
                dt22syfhorfbXat2.DefaultView.RowFilter = Nothing
                cmdBD2.Fill(dt22syfhorfbXat2)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de los productos" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                connection.Close()
                Exit Sub
            End Try
            ' Unbinding and rebinding regenerates the columns, so the indexes below follow the
            ' SELECT column order; reordering the SELECT means updating them.
            DataGridViconalb.DataSource = Nothing
            DataGridViconalb.DataSource = dt22syfhorfbXat2
            DataGridViconalb.Columns(0).HeaderText = "Albaran"
            DataGridViconalb.Columns(0).Width = 120
            DataGridViconalb.Columns(1).HeaderText = "Proveedor"
            DataGridViconalb.Columns(1).Width = 180
            DataGridViconalb.Columns(2).HeaderText = "Total"
            DataGridViconalb.Columns(2).Width = 100
            DataGridViconalb.Columns(3).HeaderText = "Fecha"
            DataGridViconalb.Columns(3).Width = 80
            DataGridViconalb.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Else
            ' Lines that are identical in every grouped column fold into one row whose quantity and
            ' total are summed. For example, two identical lines of 2 × 1.50 show as a single row
            ' with Cantidad 4 and Total 6.00.
            Dim Query As String = "SELECT distinct PDALBARAN,PRONOMBRE,PRNOMBRE,PENOMBRE,PRPESO,PPTIPOPESO,SUM(PDCANTIDAD) AS PDCANTIDAD,PDPRECIO,CAST(sum(PDCANTIDAD * PDPRECIO) AS DECIMAL(10, 2)) AS  total,
        PDFECHA, PRIVA,PDDESCUENTO 
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PROVEEDORES on PDIDPROVEEDOR = PROID
        inner join SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS on PDIDPRODUCTO = PRID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        where (PDFECHA >= @desde and PDFECHA <= @hasta) " & albprov & " " & provprov & " " & provprod & "
        group by PDALBARAN,PRONOMBRE,PDFECHA,PENOMBRE,PRPESO,PPTIPOPESO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PRIVA,PRNOMBRE
        order by PRONOMBRE"

            ' Fills the line-level table, whose column names (PRNOMBRE, PENOMBRE, PDALBARAN,
            ' PRONOMBRE, total) are the ones the filter handlers refer to.
            Dim CmdBds As SqlCommand = New SqlCommand(Query, connection)
            CmdBds.Parameters.AddWithValue("@desde", DateTimePickeralbdes.Value.Date)
            CmdBds.Parameters.AddWithValue("@hasta", DateTimePickeralbhas.Value.Date)
            CmdBds.Parameters.AddWithValue("@albaran", TextBoxalbaranc.Text.Trim)
            CmdBds.Parameters.AddWithValue("@proveedor", If(provcid, ""))
            CmdBds.Parameters.AddWithValue("@producto", If(prodid, ""))
            Dim cmdBD As SqlDataAdapter = New SqlDataAdapter(CmdBds)
            CmdBds.CommandTimeout = 1000
            Try
                ' Same clearing as the grouped branch, for the same reason.
                dt22syfhorfbXat.Clear()
                dt22syfhorfbXat.DefaultView.RowFilter = Nothing
                cmdBD.Fill(dt22syfhorfbXat)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de los productos" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                connection.Close()
                Exit Sub
            End Try
            DataGridViconalb.DataSource = Nothing
            DataGridViconalb.DataSource = dt22syfhorfbXat
            ' Indexes 0 to 11 match the twelve SELECT columns in order: albaran, supplier,
            ' product, presentation, weight, unit, quantity, price, total, date, VAT and discount.
            DataGridViconalb.Columns(0).HeaderText = "Albaran"
            DataGridViconalb.Columns(0).Width = 120
            DataGridViconalb.Columns(1).HeaderText = "Proveedor"
            DataGridViconalb.Columns(1).Width = 120
            DataGridViconalb.Columns(2).HeaderText = "Nombre producto"
            DataGridViconalb.Columns(2).Width = 180
            DataGridViconalb.Columns(3).HeaderText = "Presentación"
            DataGridViconalb.Columns(3).Width = 100
            DataGridViconalb.Columns(4).HeaderText = "Peso"
            DataGridViconalb.Columns(4).Width = 100
            DataGridViconalb.Columns(5).HeaderText = "Unidad"
            DataGridViconalb.Columns(5).Width = 100
            DataGridViconalb.Columns(6).HeaderText = "Cantidad"
            DataGridViconalb.Columns(6).Width = 50
            DataGridViconalb.Columns(7).HeaderText = "Precio"
            DataGridViconalb.Columns(7).Width = 100
            DataGridViconalb.Columns(8).HeaderText = "Total"
            DataGridViconalb.Columns(8).Width = 100
            DataGridViconalb.Columns(9).HeaderText = "Fecha"
            DataGridViconalb.Columns(9).Width = 80
            DataGridViconalb.Columns(10).HeaderText = "IVA"
            DataGridViconalb.Columns(10).Width = 45
            DataGridViconalb.Columns(11).HeaderText = "Dto"
            DataGridViconalb.Columns(11).Width = 45
            DataGridViconalb.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridViconalb.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViconalb.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridViconalb.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridViconalb.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViconalb.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        ' The cursor is restored only after a successful query; each failure path above restores
        ' it itself.
        connection.Close()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        ' Removes the shortcut button labelled "Control Albaranes" from the main form's button
        ' panel before this form closes.
        For Each btn As Control In Principal.FlowLayoutBotones.Controls
            If btn.Text = "Control Albaranes" Then
                btn.Dispose()
            End If
        Next

        MyBase.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Product filter; it does nothing while grouping is on, because the grouped table has no
    ''' product column.
    ''' </summary>
    Private Sub TextBoxbprod_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbprod.TextChanged
        Dim albprov As String = ""
        If CheckBoxagrupalba.Checked = True Then
        Else
            ' When every filter box is empty, the else branch clears the filter instead of
            ' building an expression.
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxbprov.Text = "" Then
                    albprov = albprov & " and PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'"
                End If
                If Not TextBoxalba.Text = "" Then
                    albprov = albprov & " and PDALBARAN LIKE '%" & TextBoxalba.Text & "%'"
                End If
                If Not TextBoxbpres.Text = "" Then
                    albprov = albprov & " and PENOMBRE LIKE '%" & TextBoxbpres.Text & "%'"
                End If

                Try
                    ' Each handler starts with its own box's condition and appends the others with
                    ' "and", so all four handlers build equivalent filters. If the expression
                    ' cannot be parsed, the exception is ignored and the previous filter stays in
                    ' effect.
                    dt22syfhorfbXat.DefaultView.RowFilter = "PRNOMBRE LIKE '%" & TextBoxbprod.Text & "%'" & albprov
                Catch ex As Exception
                End Try

                ' Writes each visible total back rounded to two decimals, which updates the bound
                ' row. DoEvents keeps the form responsive on long grids.
                For Each row As DataGridViewRow In DataGridViconalb.Rows
                    row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                    Application.DoEvents()
                Next
            Else
                dt22syfhorfbXat.DefaultView.RowFilter = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplier filter; it is the only handler besides the albaran one that also works on the
    ''' grouped table.
    ''' </summary>
    Private Sub TextBoxbprov_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbprov.TextChanged
        Dim albprov As String = ""
        If CheckBoxagrupalba.Checked = False Then
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxbprod.Text = "" Then
                    albprov = albprov & " and PRNOMBRE LIKE '%" & TextBoxbprod.Text & "%'"
                End If
                If Not TextBoxalba.Text = "" Then
                    albprov = albprov & " and PDALBARAN LIKE '%" & TextBoxalba.Text & "%'"
                End If
                If Not TextBoxbpres.Text = "" Then
                    albprov = albprov & " and PENOMBRE LIKE '%" & TextBoxbpres.Text & "%'"
                End If

                Try
                    dt22syfhorfbXat.DefaultView.RowFilter = "PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'" & albprov
                Catch ex As Exception
                End Try

                For Each row As DataGridViewRow In DataGridViconalb.Rows
                    row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                    Application.DoEvents()
                Next
            Else
                dt22syfhorfbXat.DefaultView.RowFilter = Nothing
            End If
        Else
            ' In grouped mode only the supplier and albaran boxes contribute, since the grouped
            ' table has just PDALBARAN, PRONOMBRE, total and PDFECHA.
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxalba.Text = "" Then
                    albprov = albprov & " and PDALBARAN LIKE '%" & TextBoxalba.Text & "%'"
                End If

                Try
                    dt22syfhorfbXat2.DefaultView.RowFilter = "PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'" & albprov
                Catch ex As Exception
                End Try
            Else
                dt22syfhorfbXat2.DefaultView.RowFilter = Nothing
            End If
            ' Unlike the line-level branch, the rounding here also runs after the filter is
            ' cleared.
            For Each row As DataGridViewRow In DataGridViconalb.Rows
                row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                Application.DoEvents()
            Next
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Each assignment fires that box's TextChanged handler, which refilters in turn; the final
        ' lines then drop any filter left on both tables.
        TextBoxbprod.Text = ""
        TextBoxalba.Text = ""
        TextBoxbpres.Text = ""
        TextBoxbprov.Text = ""
        dt22syfhorfbXat.DefaultView.RowFilter = Nothing
        dt22syfhorfbXat2.DefaultView.RowFilter = Nothing
    End Sub

    ''' <summary>
    ''' Only hides the product and presentation filter panels. The grid keeps the last result until
    ''' the search runs again, while the filter handlers switch at once to the other table.
    ''' </summary>
    Private Sub CheckBoxagrupalba_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxagrupalba.CheckedChanged
        If CheckBoxagrupalba.Checked = True Then
            Panelpres.Visible = False
            Panelprod.Visible = False
        Else
            Panelpres.Visible = True
            Panelprod.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Albaran filter. Its line-level branch combines all four boxes; its grouped branch combines
    ''' only the albaran and supplier boxes.
    ''' </summary>
    Private Sub TextBoxalba_TextChanged(sender As Object, e As EventArgs) Handles TextBoxalba.TextChanged
        Dim albprov As String = ""
        If CheckBoxagrupalba.Checked = False Then
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxbprod.Text = "" Then
                    albprov = albprov & " and PRNOMBRE LIKE '%" & TextBoxbprod.Text & "%'"
                End If
                If Not TextBoxbprov.Text = "" Then
                    albprov = albprov & " and PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'"
                End If
                If Not TextBoxbpres.Text = "" Then
                    albprov = albprov & " and PENOMBRE LIKE '%" & TextBoxbpres.Text & "%'"
                End If

                Try
                    dt22syfhorfbXat.DefaultView.RowFilter = "PDALBARAN LIKE '%" & TextBoxalba.Text & "%'" & albprov
                Catch ex As Exception
                End Try

                For Each row As DataGridViewRow In DataGridViconalb.Rows
                    row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                    Application.DoEvents()
                Next

            Else
                dt22syfhorfbXat.DefaultView.RowFilter = Nothing
            End If
        Else
            ' Mirrors the grouped branch of the supplier handler with the two conditions swapped
            ' in order.
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxbprov.Text = "" Then
                    albprov = albprov & " and PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'"
                End If
                Try
                    dt22syfhorfbXat2.DefaultView.RowFilter = "PDALBARAN LIKE '%" & TextBoxalba.Text & "%'" & albprov
                Catch ex As Exception
                End Try

            Else
                dt22syfhorfbXat2.DefaultView.RowFilter = Nothing
            End If
            For Each row As DataGridViewRow In DataGridViconalb.Rows
                row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                Application.DoEvents()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Presentation filter; PENOMBRE exists only in the line-level table, so the grouped case is
    ''' left empty.
    ''' </summary>
    Private Sub TextBoxbpres_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbpres.TextChanged
        Dim albprov As String = ""
        If CheckBoxagrupalba.Checked = True Then
        Else
            If Not TextBoxbprov.Text = "" Or Not TextBoxalba.Text = "" Or Not TextBoxbpres.Text = "" Or Not TextBoxbprod.Text = "" Then
                If Not TextBoxbprov.Text = "" Then
                    albprov = albprov & " and PRONOMBRE LIKE '%" & TextBoxbprov.Text & "%'"
                End If
                If Not TextBoxalba.Text = "" Then
                    albprov = albprov & " and PDALBARAN LIKE '%" & TextBoxalba.Text & "%'"
                End If
                If Not TextBoxbprod.Text = "" Then
                    albprov = albprov & " and PRNOMBRE LIKE '%" & TextBoxbprod.Text & "%'"
                End If

                Try
                    dt22syfhorfbXat.DefaultView.RowFilter = "PENOMBRE LIKE '%" & TextBoxbpres.Text & "%'" & albprov
                Catch ex As Exception
                End Try

                For Each row As DataGridViewRow In DataGridViconalb.Rows
                    row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
                    Application.DoEvents()
                Next

            Else
                dt22syfhorfbXat.DefaultView.RowFilter = Nothing
            End If
        End If
    End Sub

    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        ' Exports the grid as it is displayed, so only rows passing the current RowFilter are
        ' written.
        Me.Cursor = Cursors.WaitCursor
        Dim exApp As New Excel.Application
        Dim exLibro As Excel.Workbook = exApp.Workbooks.Add
        Dim exHoja As Excel.Worksheet = exLibro.Worksheets.Add

        Dim columnCount As Integer = DataGridViconalb.ColumnCount
        Dim rowCount As Integer = DataGridViconalb.RowCount
        ' Counts output columns separately from grid columns so that hidden columns leave no gap.
        ' For example, if grid column 2 is hidden, grid column 3 lands in sheet column 3.
        Dim columnIndex = 1

        'Add column headings
        For i = 1 To columnCount
            If DataGridViconalb.Columns(i - 1).Visible = True Then
                ' Headers go in row 7, leaving rows 1 to 6 for the logo and title.
                exHoja.Cells(7, columnIndex) = DataGridViconalb.Columns(i - 1).HeaderText.ToString
                exHoja.Cells(7, columnIndex).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                exHoja.Cells(7, columnIndex).Font.Bold = True
                columnIndex = columnIndex + 1
            End If
        Next

        Dim startcolumn = 1
        ' Grid row j is written to sheet row j + 8, so three grid rows fill rows 8 to 10. The
        ' sheet column counter restarts at 1 for each row.
        For j = 0 To rowCount - 1
            For k = 0 To columnCount - 1
                If DataGridViconalb.Columns(k).Visible = True Then
                    exHoja.Cells(j + 8, startcolumn) = DataGridViconalb.Rows(j).Cells(k).Value
                    startcolumn = startcolumn + 1

                End If
            Next
            startcolumn = 1
        Next
        exHoja.Rows(7).Font.Bold = 1
        exHoja.Rows(7).HorizontalAlignment = 3

        exHoja.Columns.AutoFit()

        ' These values come from the size of the first cell, less fixed offsets, each kept at no
        ' less than 1.
        Dim pos = exHoja.Cells(1, 1)
        Dim left As Double = ((pos.Offset(0, 1).Left) - (pos.Left))
        Dim Width As Single = ((pos.Left) + (left / 2)) - (120)
        If (Width < 1) Then
            Width = 1
        End If
        Dim top As Double = ((pos.Offset(1, 0).Top) - (pos.Top))
        Dim Height As Single = ((pos.Top) + (top / 2)) - (77.5)
        If (Height < 1) Then
            Height = 1
        End If

        ' The title cell does not wrap, so the large text spills over the cells to its right.
        With exHoja.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        exHoja.Cells(4, 4).value = "Listado albaranes"


        ' The embedded logo resource is written to the application folder, overwriting any earlier
        ' copy, because AddPicture takes a file path. It is placed at 5,5 with size 100 × 80.
        Dim gi = IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(gi)
        exHoja.Shapes.AddPicture(gi, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' The workbook is handed over to the user, and the references are only released, so Excel
        ' stays open with the unsaved sheet.
        exApp.Application.Visible = True
        exHoja = Nothing
        exLibro = Nothing
        exApp = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Like Button2, it also resets the search criteria, but leaves the grid's current rows in
        ' place until the next search.
        TextBoxbprod.Text = ""
        TextBoxalba.Text = ""
        TextBoxbpres.Text = ""
        TextBoxbprov.Text = ""
        dt22syfhorfbXat.DefaultView.RowFilter = Nothing
        dt22syfhorfbXat2.DefaultView.RowFilter = Nothing
        ComboBoxprovc.Text = ""
        ComboBoxalbprod.Text = ""
        TextBoxalbaranc.Text = ""
    End Sub
End Class
