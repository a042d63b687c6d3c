' Runs a Windows Forms screen for entering the lines of a supplier delivery note against a SQL
' Server database. On load it fills the supplier combo and the product catalogue grid. The refresh
' button reloads both and shows the existing lines and per-note totals for the typed note number
' and chosen supplier. The add button inserts the one selected catalogue product as a new line,
' and the delete button removes the selected lines; each change writes a trace row and then
' re-queries the lines and totals grids. The catalogue table field is shared by every handler:
' loads refill it, the search boxes filter its DefaultView, and dtLimpia3 is used to empty it
' before each refill.
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles
Imports System.Data.SqlClient
Imports System.Math

Public Class PedidosProveedores
    ''' <summary>
    ''' Catalogue table bound to DataGridViewnprod. SqlDataAdapter.Fill appends to an existing table
    ''' instead of replacing its rows, so handlers that refill it empty it first through dtLimpia3.
    ''' Its DefaultView.RowFilter is what the two search text boxes change.
    ''' </summary>
    Dim dt22syfhorfbX As New DataTable
    ''' <summary>
    ''' Holds whatever table DataGridViewnprod is bound to at the moment, so that table's rows can
    ''' be cleared. Once the grid is bound to the catalogue field, this points at that same table,
    ''' and clearing it empties the catalogue. The New table created here is replaced on first use.
    ''' </summary>
    Dim dtLimpia3 As New DataTable
    ''' <summary>
    ''' Opens a connection, loads the supplier list into the combo and the full catalogue into the
    ''' product grid, then labels the grid columns. Any failed query shows a message, closes the
    ''' connection and leaves the form partly filled.
    ''' </summary>
    Private Sub PedidosProveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim cn As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cn.Open()

        If cn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Return
        End If

        ' DISTINCT on id and name with ordering by name gives one alphabetical entry per supplier
        ' for the combo.
        Dim SqlSelect = "SELECT distinct [PROID],[PRONOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[PROVEEDORES] order by [PRONOMBRE]"
        Dim cms As New SqlCommand(SqlSelect, cn)
        Dim das As New SqlDataAdapter(cms)
        Dim dt As New DataTable
        ' CommandTimeout is in seconds, so each query here may run up to 100 seconds before it
        ' fails into the Catch.
        cms.CommandTimeout = 100


        Try
            das.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de proveedores" & vbLf _
               & ex.Message, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End Try


        ' DataSource is cleared before Items.Clear because a ComboBox does not allow its Items to
        ' change while it is data-bound.
        ComboBoxprov.DataSource = Nothing
        ComboBoxprov.Items.Clear()
        With ComboBoxprov
            .DataSource = dt
            .DisplayMember = "PRONOMBRE"
            ' PROID becomes SelectedValue, which the other handlers pass as the @prov parameter.
            ' Clearing Text leaves the box looking empty until the user picks a supplier.
            .ValueMember = "PROID"
            .Text = ""
        End With



        ' The aliases Codigo, Nombre and Presentacion are what later code uses: Codigo is read
        ' from the selected row when adding a line, and the search filter matches on Nombre and
        ' Presentacion. The left join keeps products with no drink type, with a null there. The
        ' inner joins drop any product that lacks a category, family, weight type or unit match.
        Dim SqlSelect2 = "SELECT distinct PRID as Codigo,PRNOMBRE as Nombre,PCNOMBRE as Categoria,PENOMBRE as Presentacion,PFNOMBRE as Familia,PBNOMBRE as 'Tipo bebida',PRPESO as Peso,PPTIPOPESO as 'Tipo peso',PRIVA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS
        inner join PEDIDOSCATEGORIA on PRIDCATEGORIA = PCID
        inner join PEDIDOSFAMILIA on PRIDFAMILIA = PFID
        left join PEDIDOSTIPOBEBIDAS on PRTIPOBEBIDA = PBID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        order by PRNOMBRE"
        Dim cms2 As New SqlCommand(SqlSelect2, cn)
        Dim das2 As New SqlDataAdapter(cms2)
        cms2.CommandTimeout = 100

        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView completo productos Database
        Try
            ' The filter is removed before filling so every fetched product is visible in the
            ' bound view.
            dt22syfhorfbX.DefaultView.RowFilter = Nothing
            das2.Fill(dt22syfhorfbX)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End Try


        ' On the first load the grid is still unbound, so this is Nothing and the clear below is
        ' skipped. That matters because the catalogue has only just been filled.
        dtLimpia3 = DataGridViewnprod.DataSource

        If Not dtLimpia3 Is Nothing Then
            dtLimpia3.Rows.Clear()
        End If

        ' Binding auto-generates columns in the query's select order. All the index-based header
        ' and width settings below depend on that order.
        DataGridViewnprod.DataSource = dt22syfhorfbX


        ' Index 0 is Codigo. It is hidden but still readable by name from the selected row.
        DataGridViewnprod.Columns(0).Visible = False
        DataGridViewnprod.Columns(1).HeaderText = "Nombre producto"
        DataGridViewnprod.Columns(1).Width = 120
        DataGridViewnprod.Columns(2).HeaderText = "Categoría"
        DataGridViewnprod.Columns(2).Width = 100
        DataGridViewnprod.Columns(3).HeaderText = "Presentación"
        DataGridViewnprod.Columns(3).Width = 100
        DataGridViewnprod.Columns(4).HeaderText = "Familia"
        DataGridViewnprod.Columns(4).Width = 100
        DataGridViewnprod.Columns(5).HeaderText = "Tipo Bebida"
        DataGridViewnprod.Columns(5).Width = 100
        DataGridViewnprod.Columns(6).HeaderText = "Peso"
        DataGridViewnprod.Columns(6).Width = 50
        DataGridViewnprod.Columns(7).HeaderText = "Tipo peso"
        DataGridViewnprod.Columns(7).Width = 100
        DataGridViewnprod.Columns(8).HeaderText = "IVA"
        DataGridViewnprod.Columns(8).Width = 45

        cn.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the supplier combo and catalogue, then shows the lines of the delivery note typed
    ''' in TextBoxalbaran for the chosen supplier, plus that note's total. The combo text is saved
    ''' first and restored at the end because rebinding the combo blanks it.
    ''' </summary>
    Private Sub PictureBoxguapro_Click(sender As Object, e As EventArgs) Handles PictureBoxguapro.Click
        ' Filtramos las 2 tablas por proveedor,						  ****** productos a la izquierda ******
        ' los guardamos en el Datagrid pedidos y en el datagridproductos
        ' como no se tien que mostrar los productos que ya estan en el DataGridPEDIDOS 

        Dim podfecho3 As String = ComboBoxprov.Text
        ' Mid turns the picker's Date into text under the current culture and keeps the first ten
        ' characters, which is the date part when the short date format is ten characters long.
        Dim podfecha As String = Mid(DateTimePickerahnap.Value, 1, 10)


        Dim cn As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cn.Open()

        If cn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Return
        End If


        ' The supplier id is captured before the combo is rebound below. The line and total
        ' queries therefore use the user's choice rather than whatever the rebinding leaves
        ' selected.
        Dim pro_id = ComboBoxprov.SelectedValue


        ' Same supplier reload as on form load, without DISTINCT.
        Dim SqlSelect = "SELECT [PROID],[PRONOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[PROVEEDORES] order by [PRONOMBRE]"
        Dim cms As New SqlCommand(SqlSelect, cn)
        Dim das As New SqlDataAdapter(cms)
        Dim dt As New DataTable
        cms.CommandTimeout = 100


        Try
            das.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de proveedores" & vbLf _
               & ex.Message, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End Try


        ComboBoxprov.DataSource = Nothing
        ComboBoxprov.Items.Clear()
        With ComboBoxprov
            .DataSource = dt
            .DisplayMember = "PRONOMBRE"
            .ValueMember = "PROID"
            .Text = ""
        End With


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView
        Dim SqlSelect2 = "SELECT [PROID],[PRONOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[PROVEEDORES] order by [PRONOMBRE]"
        Dim cms2 As New SqlCommand(SqlSelect2, cn)
        Dim das2 As New SqlDataAdapter(cms2)
        Dim dt2 As New DataTable
        cms2.CommandTimeout = 100

        Try
            das2.Fill(dt2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de productos" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End Try

        ' The grid is bound to the catalogue field by now, so this clears the catalogue. The
        ' refill below then does not append a second copy of every product.
        dtLimpia3 = DataGridViewnprod.DataSource


        If Not dtLimpia3 Is Nothing Then
            dtLimpia3.Rows.Clear()
        End If

        Dim SqlSelect3 = "SELECT distinct PRID as Codigo,PRNOMBRE as Nombre,PCNOMBRE as Categoria,PENOMBRE as Presentacion,PFNOMBRE as Familia,PBNOMBRE as 'Tipo bebida',PRPESO as Peso,PPTIPOPESO as 'Tipo peso',PRIVA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS
        inner join PEDIDOSCATEGORIA on PRIDCATEGORIA = PCID
        inner join PEDIDOSFAMILIA on PRIDFAMILIA = PFID
        left join PEDIDOSTIPOBEBIDAS on PRTIPOBEBIDA = PBID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        order by PRNOMBRE"

        Dim cms3 As New SqlCommand(SqlSelect3, cn)
        Dim das3 As New SqlDataAdapter(cms3)
        cms3.CommandTimeout = 100

        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView completo productos Database
        Try
            ' Refills the emptied catalogue field with the full product list.
            das3.Fill(dt22syfhorfbX)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                    & ex.Message, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End Try


        DataGridViewnprod.DataSource = dt22syfhorfbX

        DataGridViewnprod.Columns(0).Visible = False
        DataGridViewnprod.Columns(1).HeaderText = "Nombre producto"
        DataGridViewnprod.Columns(1).Width = 120
        DataGridViewnprod.Columns(2).HeaderText = "Categoría"
        DataGridViewnprod.Columns(2).Width = 100
        DataGridViewnprod.Columns(3).HeaderText = "Presentación"
        DataGridViewnprod.Columns(3).Width = 100
        DataGridViewnprod.Columns(4).HeaderText = "Familia"
        DataGridViewnprod.Columns(4).Width = 100
        DataGridViewnprod.Columns(5).HeaderText = "Tipo Bebida"
        DataGridViewnprod.Columns(5).Width = 100
        DataGridViewnprod.Columns(6).HeaderText = "Peso"
        DataGridViewnprod.Columns(6).Width = 50
        DataGridViewnprod.Columns(7).HeaderText = "Tipo peso"
        DataGridViewnprod.Columns(7).Width = 100
        DataGridViewnprod.Columns(8).HeaderText = "IVA"
        DataGridViewnprod.Columns(8).Width = 45


        ' PEDIDOS 	solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectab = "SELECT distinct PDID,PDALBARAN,PRNOMBRE,PENOMBRE,PRPESO,PPTIPOPESO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PRIVA,ROUND(PDCANTIDAD * PDPRECIO, 2) as Total    
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS on PDIDPRODUCTO = PRID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        order by PRNOMBRE"

        ' Both parameters come from the form: the trimmed note number and the supplier id
        ' converted to text. Only lines matching both are returned. Total is rounded quantity
        ' times price, e.g. quantity 2.5 at price 3.1 gives 7.75. Dto% is shown as its own column.
        Dim cms4 As New SqlCommand(SqlSelectab, cn)
        cms4.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cms4.Parameters.AddWithValue("@prov", Convert.ToString(pro_id))
        Dim das4 As New SqlDataAdapter(cms4)
        Dim dt4 As New DataTable
        cms4.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            das4.Fill(dt4)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
            ' Restores the normal cursor before leaving on failure.
            Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Columns follow the select order: PDID, PDALBARAN, PRNOMBRE, PENOMBRE, PRPESO,
        ' PPTIPOPESO, PDCANTIDAD, PDPRECIO, PDDESCUENTO, PRIVA, Total. The indexes below rely on
        ' this order.
        DataGridViewañaped.DataSource = dt4

        ' PDID is hidden, but the delete handler still reads it by name from each selected row.
        DataGridViewañaped.Columns(0).Visible = False

        DataGridViewañaped.Columns(1).HeaderText = "Albaran"
        DataGridViewañaped.Columns(1).Width = 120
        DataGridViewañaped.Columns(2).HeaderText = "Nombre producto"
        DataGridViewañaped.Columns(2).Width = 100
        DataGridViewañaped.Columns(3).HeaderText = "Presentación"
        DataGridViewañaped.Columns(3).Width = 100
        ' Index 4 is PRPESO; here it carries the heading Unidades.
        DataGridViewañaped.Columns(4).HeaderText = "Unidades"
        DataGridViewañaped.Columns(4).Width = 100
        DataGridViewañaped.Columns(5).HeaderText = "Tipo peso"
        DataGridViewañaped.Columns(5).Width = 100
        DataGridViewañaped.Columns(6).HeaderText = "Cantidad "
        DataGridViewañaped.Columns(6).Width = 50
        DataGridViewañaped.Columns(7).HeaderText = "Precio"
        DataGridViewañaped.Columns(7).Width = 100
        DataGridViewañaped.Columns(8).HeaderText = "Dto%"
        DataGridViewañaped.Columns(8).Width = 45
        DataGridViewañaped.Columns(9).HeaderText = "IVA"
        DataGridViewañaped.Columns(9).Width = 35
        DataGridViewañaped.Columns(10).HeaderText = "Total"
        DataGridViewañaped.Columns(10).Width = 80
        ' Numeric columns are right-aligned and IVA is centred.
        DataGridViewañaped.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' TOTALES PEDIDOS 	solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectabot = "SELECT distinct PDALBARAN,PRONOMBRE,ROUND(sum(PDCANTIDAD * PDPRECIO), 2) as total,PDFECHA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PROVEEDORES on PDIDPROVEEDOR = PROID
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        group by PDALBARAN,PRONOMBRE,PDFECHA
        order by PRONOMBRE"

        Dim cmst As New SqlCommand(SqlSelectabot, cn)
        cmst.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cmst.Parameters.AddWithValue("@prov", Convert.ToString(pro_id))
        Dim dast As New SqlDataAdapter(cmst)
        Dim dtt As New DataTable
        cmst.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            dast.Fill(dtt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                 & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Columns here are note, supplier name, total and date. The loop below reads the total by
        ' its SQL alias.
        DataGridViewtotped.DataSource = dtt

        DataGridViewtotped.Columns(0).HeaderText = "Albaran"
        DataGridViewtotped.Columns(0).Width = 80
        DataGridViewtotped.Columns(1).HeaderText = "Proveedor"
        DataGridViewtotped.Columns(1).Width = 200
        DataGridViewtotped.Columns(2).HeaderText = "Total"
        DataGridViewtotped.Columns(2).Width = 100
        DataGridViewtotped.Columns(3).HeaderText = "Fecha"
        DataGridViewtotped.Columns(3).Width = 100


        DataGridViewtotped.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        ' Each total is rounded again in the client. Math.Round's default midpoint rule is
        ' round-half-to-even, applied to a value the query has already rounded to two decimals.
        ' DoEvents lets the window process pending messages between rows.
        For Each row As DataGridViewRow In DataGridViewtotped.Rows

            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            Application.DoEvents()
        Next


        ' Drops any search filter, so the refilled catalogue shows all products even if the search
        ' boxes still hold text.
        dt22syfhorfbX.DefaultView.RowFilter = Nothing

        cn.Close()


        ' Putting back the saved supplier text makes the combo show the same supplier again after
        ' the rebinding blanked it.
        ComboBoxprov.Text = podfecho3
        Mid(DateTimePickerahnap.Value, 1, 10) = podfecha

    End Sub

    ''' <summary>
    ''' Adds the single selected catalogue product as a line of the note for the chosen supplier,
    ''' using the typed quantity, price and discount. It then writes a trace row and re-queries the
    ''' lines and totals grids. Every check runs before any connection is opened.
    ''' </summary>
    Private Sub PictureBoxañañ_Click(sender As Object, e As EventArgs) Handles PictureBoxañañ.Click

        'verde                     ****************************
        'Añadir a PEDIDOS	desde PRODUCTOS
        Dim pdid As Integer


        ' Only a blank quantity or the literal text "0" is rejected here. Other spellings of zero
        ' reach the numeric check.
        If TextBoxpdcant.Text.Trim = "" Or TextBoxpdcant.Text.Trim = "0" Then
            MsgBox("No se ha puesto la cantidad. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If


        If TextBoxprecio.Text.Trim = "" Then
            MsgBox("No se ha puesto el importe. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The discount is required too. The form resets it to "0" after each successful add, so it
        ' is usually already filled.
        If TextBoxdto.Text.Trim = "" Then
            MsgBox("No se ha puesto el descuento. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If


        If TextBoxalbaran.Text.Trim = "" Then
            MsgBox("No se ha puesto el albaran. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        If ComboBoxprov.Text.Trim = "" Then
            MsgBox("No se ha puesto el proveedor. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Contamos cuantas filas hay seleccionadas
        Dim cuantas2 As Integer
        ' cuantas2 is not read again; only cuantas counts the selected rows.
        cuantas2 = 0
        Dim cuantas As Integer
        cuantas = 0

        ' pdid keeps the Codigo of the last row visited. The single-row check below makes that the
        ' one selected product.
        For Each row As DataGridViewRow In DataGridViewnprod.SelectedRows
            cuantas = cuantas + 1
            pdid = row.Cells("Codigo").Value
        Next

        If cuantas <> 1 Then
            MsgBox("Selecciona un producto y solo uno. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Dots are replaced by commas before IsNumeric and the conversions, so "12.5" becomes
        ' "12,5". Under a culture with a comma decimal separator, that reads as 12.5.
        TextBoxprecio.Text = Replace(TextBoxprecio.Text, ".", ",")
        TextBoxdto.Text = Replace(TextBoxdto.Text, ".", ",")
        TextBoxpdcant.Text = Replace(TextBoxpdcant.Text, ".", ",")
        ' Or evaluates all three tests, so one message covers any non-numeric field.
        If Not IsNumeric(TextBoxprecio.Text) Or Not IsNumeric(TextBoxdto.Text) Or Not IsNumeric(TextBoxpdcant.Text) Then
            MsgBox("El importe, el descuento y la cantidad han de ser números. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The supplier id goes to @prov as text, the same way the display queries pass it.
        Dim proveed = ComboBoxprov.SelectedValue
        ' The check above lets only numbers reach these conversions.
        ' Price goes as Decimal, discount and quantity as Double, and AddWithValue types the
        ' parameters from these.
        Dim pdimportdeci As Decimal = CDec(TextBoxprecio.Text)
        Dim pddto As Double = CDbl(TextBoxdto.Text)
        Dim pdcant2 As Double = CDbl(TextBoxpdcant.Text)


        ' A new connection for this handler, closed on each failure path after it opens and at the
        ' end.
        Dim cn1 As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cn1.Open()

        If cn1.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        '                                                       **** AÑADIR PRODUCTOS EN PEDIDOS ****
        Dim SqlSelect5 = "insert into SHERCOGESTIONHOTEL.dbo.PEDIDOS (PDALBARAN,PDIDPROVEEDOR,PDIDPRODUCTO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PDFECHA,PDFECHAACCION,PDUSUARIO)
        values (@albaran,@prov,'" & pdid & "',@param3,@param1,@param2,'" & Mid(DateTimePickerahnap.Value, 1, 10) & "','" & Mid(Date.Now, 1, 10) & "'
        ,'" & LasVariables.IDEmpleado & "')"

        ' The note number, supplier, quantity, price and discount travel as parameters. The
        ' product id, the picker's date text, today's date text and the employee id are joined
        ' straight into the statement. PDFECHA takes the picker's date and PDFECHAACCION takes the
        ' current date.
        Dim cms5 As New SqlCommand(SqlSelect5, cn1)
        ' The insert is run through an adapter Fill. It returns no result set, so dt5 stays empty
        ' and only the insert takes effect.
        Dim das5 As New SqlDataAdapter(cms5)
        Dim dt5 As New DataTable
        cms5.CommandTimeout = 100

        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            cms5.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
            cms5.Parameters.AddWithValue("@prov", Convert.ToString(proveed))
            cms5.Parameters.AddWithValue("@param1", pdimportdeci)
            cms5.Parameters.AddWithValue("@param2", pddto)
            cms5.Parameters.AddWithValue("@param3", pdcant2)
            ' On failure nothing is inserted, the connection closes and the grids keep their
            ' previous contents.
            das5.Fill(dt5)
        Catch ex As Exception
            MsgBox("No se ha podido insertar los datos de los productos" & vbLf _
               & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        '                       ************************   trazas ************************************
        Dim SqlSelect6trz = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
            values ('" & Date.Now & "','" & LasVariables.UsuarioActivo & "',0,26,@obs,1)"

        ' Trace row with action code 26, reservation 0 and place 1, plus an observation naming the
        ' product id and note. The line insert has already taken effect, so a failed trace leaves
        ' the line stored but exits before the grids are refreshed.
        Dim cms6trz As New SqlCommand(SqlSelect6trz, cn1)
        cms6trz.Parameters.AddWithValue("@obs", "Añadido el producto " & pdid & " al albarán " & TextBoxalbaran.Text.Trim())
        Dim das6trz As New SqlDataAdapter(cms6trz)
        Dim dt6trz As New DataTable
        cms6trz.CommandTimeout = 100

        Try
            das6trz.Fill(dt6trz)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & vbLf _
                    & ex.Message, MsgBoxStyle.Critical)

            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        '                     ************************   FIN trazas ************************************

        'Actualizamos el DataGridView de PEDIDOS, solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectab = "SELECT distinct PDID,PDALBARAN,PRNOMBRE,PENOMBRE,PRPESO,PPTIPOPESO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PRIVA,ROUND(PDCANTIDAD * PDPRECIO, 2) as Total 
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS on PDIDPRODUCTO = PRID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        order by PRNOMBRE"

        ' Re-runs the same lines query as the refresh button, so the new line appears with its
        ' total.
        Dim cms As New SqlCommand(SqlSelectab, cn1)
        cms.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cms.Parameters.AddWithValue("@prov", Convert.ToString(proveed))
        Dim das As New SqlDataAdapter(cms)
        Dim dt As New DataTable
        cms.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            das.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        DataGridViewañaped.DataSource = dt

        DataGridViewañaped.Columns(0).Visible = False

        DataGridViewañaped.Columns(1).HeaderText = "Albaran"
        DataGridViewañaped.Columns(1).Width = 120
        DataGridViewañaped.Columns(2).HeaderText = "Nombre producto"
        DataGridViewañaped.Columns(2).Width = 100
        DataGridViewañaped.Columns(3).HeaderText = "Presentación"
        DataGridViewañaped.Columns(3).Width = 100
        DataGridViewañaped.Columns(4).HeaderText = "Unidades"
        DataGridViewañaped.Columns(4).Width = 100
        DataGridViewañaped.Columns(5).HeaderText = "Tipo peso"
        DataGridViewañaped.Columns(5).Width = 100
        DataGridViewañaped.Columns(6).HeaderText = "Cantidad "
        DataGridViewañaped.Columns(6).Width = 50
        DataGridViewañaped.Columns(7).HeaderText = "Precio"
        DataGridViewañaped.Columns(7).Width = 80
        DataGridViewañaped.Columns(8).HeaderText = "Dto%"
        DataGridViewañaped.Columns(8).Width = 45
        DataGridViewañaped.Columns(9).HeaderText = "IVA"
        DataGridViewañaped.Columns(9).Width = 35
        DataGridViewañaped.Columns(10).HeaderText = "Total"
        DataGridViewañaped.Columns(10).Width = 80
        DataGridViewañaped.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' TOTALES PEDIDOS 	solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectabot = "SELECT distinct PDALBARAN,PRONOMBRE,ROUND(sum(PDCANTIDAD * PDPRECIO), 2) as total,PDFECHA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PROVEEDORES on PDIDPROVEEDOR = PROID
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        group by PDALBARAN,PRONOMBRE,PDFECHA
        order by PRONOMBRE"

        ' Re-runs the per-note total so it includes the new line.
        Dim cmst As New SqlCommand(SqlSelectabot, cn1)
        cmst.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cmst.Parameters.AddWithValue("@prov", Convert.ToString(proveed))
        Dim dast As New SqlDataAdapter(cmst)
        Dim dtt As New DataTable
        cmst.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            dast.Fill(dtt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                 & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        DataGridViewtotped.DataSource = dtt

        DataGridViewtotped.Columns(0).HeaderText = "Albaran"
        DataGridViewtotped.Columns(0).Width = 80
        DataGridViewtotped.Columns(1).HeaderText = "Proveedor"
        DataGridViewtotped.Columns(1).Width = 200
        DataGridViewtotped.Columns(2).HeaderText = "Total"
        DataGridViewtotped.Columns(2).Width = 100
        DataGridViewtotped.Columns(3).HeaderText = "Fecha"
        DataGridViewtotped.Columns(3).Width = 100


        ' Same client-side rounding of each total as in the refresh button.
        For Each row As DataGridViewRow In DataGridViewtotped.Rows

            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            Application.DoEvents()
        Next


        DataGridViewtotped.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Cursor = Cursors.Default

        cn1.Close()

        ' Quantity and price are cleared for the next entry, while the discount goes back to "0"
        ' so the next add passes the discount check without typing.
        TextBoxpdcant.Text = ""
        TextBoxprecio.Text = ""
        TextBoxdto.Text = "0"

    End Sub

    ''' <summary>
    ''' Deletes every selected line from the lines grid by its PDID and writes one trace row per
    ''' deletion. It then re-queries the lines and totals for the note and supplier currently on the
    ''' form.
    ''' </summary>
    Private Sub PictureBoxañel_Click(sender As Object, e As EventArgs) Handles PictureBoxañel.Click
        'rojo añel
        Dim contador3 As Integer = 0
        ' Only the count matters here; an empty selection stops the handler before any connection
        ' is opened.
        For Each row As DataGridViewRow In DataGridViewañaped.SelectedRows
            contador3 = contador3 + 1
        Next

        If contador3 = 0 Then
            MsgBox("No se ha seleccionado nada", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim cn1 As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cn1.Open()

        If cn1.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The grid is not rebound until after this loop, so SelectedRows stays stable while the
        ' rows are deleted in the database. Trim turns each cell value into text before use.
        For Each row As DataGridViewRow In DataGridViewañaped.SelectedRows

            Dim id = Trim(row.Cells("PDID").Value)
            Dim producto = Trim(row.Cells("PRNOMBRE").Value)
            Dim albaran = Trim(row.Cells("PDALBARAN").Value)

            Dim sqlQuerydel As String = "delete from SHERCOGESTIONHOTEL.dbo.PEDIDOS where PDID = @pdid"

            Dim cmdel As New SqlCommand(sqlQuerydel, cn1)
            cmdel.Parameters.AddWithValue("@pdid", id)
            Dim dasdel As New SqlDataAdapter(cmdel)
            Dim dtdel As New DataTable
            cmdel.CommandTimeout = 100

            Try
                dasdel.Fill(dtdel)

            Catch ex As Exception
                MsgBox("No se ha podido eliminar el registro" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                cn1.Close()
                ' A failed delete stops the loop. Rows already deleted stay deleted, and the grids
                ' are not refreshed.
                Exit Sub
            End Try

            '                       ************************   trazas ************************************
            Dim SqlSelect6trz = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
            values ('" & Date.Now & "','" & LasVariables.UsuarioActivo & "',0,27,@obs,1)"

            ' Trace row with action code 27, naming the product and note read from the deleted
            ' row.
            Dim cms6trz As New SqlCommand(SqlSelect6trz, cn1)
            cms6trz.Parameters.AddWithValue("@obs", "Eliminado el producto " & producto & " del albarán " & albaran)
            Dim das6trz As New SqlDataAdapter(cms6trz)
            Dim dt6trz As New DataTable
            cms6trz.CommandTimeout = 100

            Try
                das6trz.Fill(dt6trz)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf _
                    & ex.Message, MsgBoxStyle.Critical)

                Cursor = Cursors.Default
                cn1.Close()
                Exit Sub
            End Try

            '                     ************************   FIN trazas ************************************

        Next

        ' The refresh uses the combo and note text box as they are now, not the note values read
        ' from the deleted rows.
        Dim proveed = ComboBoxprov.SelectedValue
        'Actualizamos el DataGridView de PEDIDOS, solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectab = "SELECT distinct PDID,PDALBARAN,PRNOMBRE,PENOMBRE,PRPESO,PPTIPOPESO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PRIVA,ROUND(PDCANTIDAD * PDPRECIO, 2) as Total      
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS on PDIDPRODUCTO = PRID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        order by PRNOMBRE"

        ' Same lines query as the refresh button, now without the deleted rows.
        Dim cms As New SqlCommand(SqlSelectab, cn1)
        cms.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cms.Parameters.AddWithValue("@prov", Convert.ToString(proveed))
        Dim das As New SqlDataAdapter(cms)
        Dim dt As New DataTable
        cms.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            das.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                   & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        DataGridViewañaped.DataSource = dt

        DataGridViewañaped.Columns(0).Visible = False

        DataGridViewañaped.Columns(1).HeaderText = "Albaran"
        DataGridViewañaped.Columns(1).Width = 120
        DataGridViewañaped.Columns(2).HeaderText = "Nombre producto"
        DataGridViewañaped.Columns(2).Width = 100
        DataGridViewañaped.Columns(3).HeaderText = "Presentación"
        DataGridViewañaped.Columns(3).Width = 100
        DataGridViewañaped.Columns(4).HeaderText = "Unidades"
        DataGridViewañaped.Columns(4).Width = 100
        DataGridViewañaped.Columns(5).HeaderText = "Tipo peso"
        DataGridViewañaped.Columns(5).Width = 100
        DataGridViewañaped.Columns(6).HeaderText = "Cantidad "
        DataGridViewañaped.Columns(6).Width = 50
        DataGridViewañaped.Columns(7).HeaderText = "Precio"
        DataGridViewañaped.Columns(7).Width = 100
        DataGridViewañaped.Columns(8).HeaderText = "Dto%"
        DataGridViewañaped.Columns(8).Width = 45
        DataGridViewañaped.Columns(9).HeaderText = "IVA"
        DataGridViewañaped.Columns(9).Width = 35
        DataGridViewañaped.Columns(10).HeaderText = "Total"
        DataGridViewañaped.Columns(10).Width = 80
        DataGridViewañaped.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewañaped.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' TOTALES PEDIDOS 	solo han de estar aquellos productos que son del proveedor y no estan selecionados

        Dim SqlSelectabot = "SELECT distinct PDALBARAN,PRONOMBRE,ROUND(sum(PDCANTIDAD * PDPRECIO), 2) as total,PDFECHA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOS
        inner join SHERCOGESTIONHOTEL.dbo.PROVEEDORES on PDIDPROVEEDOR = PROID
        where PDALBARAN = @albaran and PDIDPROVEEDOR = @prov
        group by PDALBARAN,PRONOMBRE,PDFECHA
        order by PRONOMBRE"

        ' Same total query, so the displayed total drops by the removed lines.
        Dim cmst As New SqlCommand(SqlSelectabot, cn1)
        cmst.Parameters.AddWithValue("@albaran", TextBoxalbaran.Text.Trim())
        cmst.Parameters.AddWithValue("@prov", Convert.ToString(proveed))
        Dim dast As New SqlDataAdapter(cmst)
        Dim dtt As New DataTable
        cmst.CommandTimeout = 100


        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView PEDIDOS
        Try
            dast.Fill(dtt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                 & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            cn1.Close()
            Exit Sub
        End Try

        DataGridViewtotped.DataSource = dtt

        DataGridViewtotped.Columns(0).HeaderText = "Albaran"
        DataGridViewtotped.Columns(0).Width = 80
        DataGridViewtotped.Columns(1).HeaderText = "Proveedor"
        DataGridViewtotped.Columns(1).Width = 200
        DataGridViewtotped.Columns(2).HeaderText = "Total"
        DataGridViewtotped.Columns(2).Width = 100
        DataGridViewtotped.Columns(3).HeaderText = "Fecha"
        DataGridViewtotped.Columns(3).Width = 100


        ' Same client-side rounding of each total as in the other handlers.
        For Each row As DataGridViewRow In DataGridViewtotped.Rows

            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            Application.DoEvents()
        Next


        DataGridViewtotped.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Cursor = Cursors.Default

        cn1.Close()


    End Sub

    ''' <summary>
    ''' Closes the screen. Before that, it disposes any control in the main form's button panel
    ''' whose caption matches this screen's title.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        'SALIR

        For Each ctl As Control In Principal.FlowLayoutBotones.Controls
            If ctl.Text = "Albaranes de proveedores" Then
                ctl.Dispose()
            End If
        Next
        ' Disposes the form and then calls Close on it.
        MyBase.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the catalogue filter from both search boxes, so typing in either gives the same
    ''' result. For example, product "agua" and presentation "1L" give "Nombre LIKE '%agua%' and
    ''' Presentacion LIKE '%1L%'". With only the product box filled, just the Nombre test is used.
    ''' With both boxes empty, the filter is removed.
    ''' </summary>
    Private Sub TextBoxbprod2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbprod2.TextChanged
        Dim strs As String = ""

        If TextBoxbpres2.Text <> "" Or TextBoxbprod2.Text <> "" Then

            If TextBoxbpres2.Text <> "" Then
                strs = strs & " and Presentacion LIKE '%" & TextBoxbpres2.Text & "%'"
            End If

            ' A text that makes an invalid filter expression raises an exception, which is caught
            ' and ignored. The previous filter then stays in place.
            Try
                dt22syfhorfbX.DefaultView.RowFilter = "Nombre LIKE '%" & TextBoxbprod2.Text & "%'" & strs
            Catch ex As Exception

            End Try

        Else
            dt22syfhorfbX.DefaultView.RowFilter = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Same filter logic as the product box handler, run when the presentation box changes.
    ''' </summary>
    Private Sub TextBoxbpres2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbpres2.TextChanged
        'filtramos la tabla prodcuto del datagridview

        Dim strs As String = ""

        If TextBoxbpres2.Text <> "" Or TextBoxbprod2.Text <> "" Then

            If TextBoxbpres2.Text <> "" Then
                strs = strs & " and Presentacion LIKE '%" & TextBoxbpres2.Text & "%'"
            End If

            Try
                dt22syfhorfbX.DefaultView.RowFilter = "Nombre LIKE '%" & TextBoxbprod2.Text & "%'" & strs
            Catch ex As Exception

            End Try

        Else
            dt22syfhorfbX.DefaultView.RowFilter = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Clearing each box fires its TextChanged handler; the final line removes the filter in any
    ''' case.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBoxbpres2.Text = ""
        TextBoxbprod2.Text = ""
        dt22syfhorfbX.DefaultView.RowFilter = Nothing

    End Sub

    ''' <summary>
    ''' Resets the note, supplier, date and search boxes and removes the catalogue filter. The lines
    ''' and totals grids keep what they last showed until the next refresh.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        TextBoxalbaran.Text = ""
        ComboBoxprov.Text = ""
        DateTimePickerahnap.Value = DateTime.Now
        TextBoxbpres2.Text = ""
        TextBoxbprod2.Text = ""

        dt22syfhorfbX.DefaultView.RowFilter = Nothing

    End Sub

    ''' <summary>
    ''' Reloads the catalogue with only the products that already appear in any line for the chosen
    ''' supplier. DISTINCT lists each product once even if it has many lines. The search filter on
    ''' the view stays in force over the new rows.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        'refresca el combo box de nprod mostrando solo los productos que tenemos pedidos más el total de productos

        If ComboBoxprov.Text.Trim = "" Then
            MsgBox("No se ha puesto el proveedor. Operación cancelada", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If


        ' The catalogue is emptied before connecting, so a connection or query failure leaves the
        ' product grid empty.
        dtLimpia3 = DataGridViewnprod.DataSource

        If Not dtLimpia3 Is Nothing Then
            dtLimpia3.Rows.Clear()
        End If

        Dim cnt As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        cnt.Open()

        If cnt.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The supplier id goes to @prov as text, as in the other queries.
        Dim proveed44 = ComboBoxprov.SelectedValue


        Dim SqlSelect7t = "SELECT distinct PRID as Codigo,PRNOMBRE as Nombre,PCNOMBRE as Categoria,PENOMBRE as Presentacion,PFNOMBRE as Familia,PBNOMBRE as 'Tipo bebida',PRPESO as Peso,PPTIPOPESO as 'Tipo peso',PRIVA
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS
        inner join PEDIDOSCATEGORIA on PRIDCATEGORIA = PCID
        inner join PEDIDOSFAMILIA on PRIDFAMILIA = PFID
        left join PEDIDOSTIPOBEBIDAS on PRTIPOBEBIDA = PBID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        inner join PEDIDOS on PDIDPRODUCTO = PRID
        where PDIDPROVEEDOR = @prov
        order by PRNOMBRE"


        Dim cms7t As New SqlCommand(SqlSelect7t, cnt)
        cms7t.Parameters.AddWithValue("@prov", Convert.ToString(proveed44))
        Dim das7t As New SqlDataAdapter(cms7t)
        cms7t.CommandTimeout = 100

        'AÑADIMOS LOS DATOS almacenados en el dt en el DataGridView completo productos Database
        Try
            ' Appends into the emptied catalogue field, so the grid shows only this supplier's
            ' products.
            das7t.Fill(dt22syfhorfbX)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de los productos" & vbLf _
                    & ex.Message, MsgBoxStyle.Critical)
            cnt.Close()
            Exit Sub
        End Try

        ' Rebinding regenerates the columns, so the headers and widths are set again below.
        DataGridViewnprod.DataSource = dt22syfhorfbX

        DataGridViewnprod.Columns(0).Visible = False
        DataGridViewnprod.Columns(1).HeaderText = "Nombre producto"
        DataGridViewnprod.Columns(1).Width = 120
        DataGridViewnprod.Columns(2).HeaderText = "Categoría"
        DataGridViewnprod.Columns(2).Width = 100
        DataGridViewnprod.Columns(3).HeaderText = "Presentación"
        DataGridViewnprod.Columns(3).Width = 100
        DataGridViewnprod.Columns(4).HeaderText = "Familia"
        DataGridViewnprod.Columns(4).Width = 100
        DataGridViewnprod.Columns(5).HeaderText = "Tipo Bebida"
        DataGridViewnprod.Columns(5).Width = 100
        DataGridViewnprod.Columns(6).HeaderText = "Peso"
        DataGridViewnprod.Columns(6).Width = 50
        DataGridViewnprod.Columns(7).HeaderText = "Tipo peso"
        DataGridViewnprod.Columns(7).Width = 100
        DataGridViewnprod.Columns(8).HeaderText = "IVA"
        DataGridViewnprod.Columns(8).Width = 45

        ' Closes this handler's connection after the grid is set up.
        cnt.Close()

    End Sub
End Class
