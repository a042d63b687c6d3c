''' <summary>
''' Proveedores › Nuevo Producto: creates and edits the supplier products (PEDIDOSPRODUCTOS) that
''' Añadir albarán offers. The grid lists them with the same joins as PedidosProveedores, so a
''' product shows here once it can be used there.
''' </summary>
Public Class NuevoProducto
    Inherits PantallaConsulta

    ''' <summary>
    ''' PRID of the product last picked by a row header click. 0 means none has been picked.
    ''' </summary>
    Dim LaIDProd = 0
    Friend WithEvents TextBoxprnom As New TextBox With {.MaxLength = 100}
    Friend WithEvents ComboBoxprcat, ComboBoxprfam, ComboBoxpruni, ComboBoxprbeb, ComboBoxprtpeso, ComboBoxpriva As ComboBox
    Friend WithEvents TextBoxprpeso As New TextBox
    Friend WithEvents PictureBoxmodprod As New PictureBox With {.BackgroundImage = My.Resources.BTNLARGOgumod}
    Friend WithEvents PictureBoxlimprod As New PictureBox With {.BackgroundImage = My.Resources.BTNNEGROlimpiar}

    ''' <summary>
    ''' Adds the product fields to the top panel, each under its label, in two rows.
    ''' </summary>
    Public Sub New()
        Name = "NuevoProducto"
        Text = "Nuevo Producto"
        PanelFechas.Visible = False
        PanelArriba.Height = 145
        ComboBoxprcat = New ComboBox : ComboBoxprfam = New ComboBox : ComboBoxpruni = New ComboBox
        ComboBoxprbeb = New ComboBox : ComboBoxprtpeso = New ComboBox : ComboBoxpriva = New ComboBox
        ComboBoxpriva.Items.AddRange(New Object() {"21", "10", "4", "0"})
        Dim campos() As Control = {TextBoxprnom, ComboBoxprcat, ComboBoxprfam, ComboBoxpruni, ComboBoxprbeb, TextBoxprpeso, ComboBoxprtpeso, ComboBoxpriva}
        Dim titulos() As String = {"Nombre", "Categoría", "Familia", "Presentación", "Tipo bebida", "Peso", "Tipo peso", "IVA"}
        Dim x() As Integer = {20, 340, 560, 780, 20, 240, 360, 580}
        Dim anchos() As Integer = {300, 200, 200, 200, 200, 100, 200, 80}
        For k As Integer = 0 To campos.Length - 1
            PanelArriba.Controls.Add(New Label With {.Text = titulos(k), .AutoSize = True, .Font = LabelDesde.Font,
                                     .Location = New Point(x(k), If(k < 4, 15, 80))})
            campos(k).Font = LabelDesde.Font
            campos(k).Location = New Point(x(k), If(k < 4, 35, 100))
            campos(k).Size = New Size(anchos(k), 25)
            If TypeOf campos(k) Is ComboBox Then CType(campos(k), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
            PanelArriba.Controls.Add(campos(k))
        Next
        PictureBoxaccion.BackgroundImage = My.Resources.BTNLARGOañadirproductos
        PictureBoxaccion.SetBounds(700, 93, 157, 34)
        PictureBoxmodprod.SetBounds(870, 93, 157, 34)
        PictureBoxlimprod.SetBounds(1000, 35, 86, 26)
        For Each boton As PictureBox In {PictureBoxmodprod, PictureBoxlimprod}
            boton.BackgroundImageLayout = ImageLayout.Stretch
            boton.Cursor = Cursors.Hand
            PanelArriba.Controls.Add(boton)
        Next
        DataGridViewdatos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub NuevoProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaCombo(ComboBoxprcat, "SELECT PCID,PCNOMBRE FROM PEDIDOSCATEGORIA order by PCNOMBRE")
        CargaCombo(ComboBoxprfam, "SELECT PFID,PFNOMBRE FROM PEDIDOSFAMILIA order by PFNOMBRE")
        CargaCombo(ComboBoxpruni, "SELECT Peid,PENOMBRE FROM PEDIDOSUNIDADES order by PENOMBRE")
        CargaCombo(ComboBoxprbeb, "SELECT PBID,PBNOMBRE FROM PEDIDOSTIPOBEBIDAS order by PBNOMBRE")
        CargaCombo(ComboBoxprtpeso, "SELECT PPID,PPTIPOPESO FROM PEDIDOSTIPOPESO order by PPTIPOPESO")
        CargaProductos()
    End Sub

    ''' <summary>
    ''' Binds a look-up combo: the first column is the value, the second the text shown. Nothing is
    ''' selected afterwards.
    ''' </summary>
    Private Sub CargaCombo(combo As ComboBox, textoSQL As String)
        Dim DT = Consulta(textoSQL, "No se ha podido conectar al servidor")
        If DT Is Nothing Then Exit Sub
        combo.DataSource = DT
        combo.ValueMember = DT.Columns(0).ColumnName
        combo.DisplayMember = DT.Columns(1).ColumnName
        combo.SelectedIndex = -1
    End Sub

    Private Sub CargaProductos()
        Dim DTProd = Consulta("SELECT PRNOMBRE,PCNOMBRE,PFNOMBRE,PENOMBRE,PBNOMBRE,PRPESO,PPTIPOPESO,PRIVA
        ,PRID,PRIDCATEGORIA,PRIDFAMILIA,PRTIPOUNIDAD,PRTIPOBEBIDA,PRTIPOPESO
        FROM SHERCOGESTIONHOTEL.dbo.PEDIDOSPRODUCTOS
        inner join PEDIDOSCATEGORIA on PRIDCATEGORIA = PCID
        inner join PEDIDOSFAMILIA on PRIDFAMILIA = PFID
        left join PEDIDOSTIPOBEBIDAS on PRTIPOBEBIDA = PBID
        inner join PEDIDOSTIPOPESO on PRTIPOPESO = PPID
        inner join PEDIDOSUNIDADES on PRTIPOUNIDAD = Peid
        order by PRNOMBRE", "No se ha podido recuperar los productos")
        If DTProd Is Nothing Then Exit Sub
        MuestraTabla(DataGridViewdatos, DTProd, "Nombre producto", "Categoría", "Familia", "Presentación", "Tipo bebida", "Peso", "Tipo peso", "IVA")
        ' The ids after the eight shown columns stay bound because a row click reads them.
        For k As Integer = 8 To DataGridViewdatos.Columns.Count - 1
            DataGridViewdatos.Columns(k).Visible = False
        Next
        DataGridViewdatos.Columns(0).Width = 250
    End Sub

    ''' <summary>
    ''' Inserts (id 0) or updates (the picked PRID) the product with the fields on screen. The
    ''' category, family, presentation and weight type are required because Añadir albarán only lists
    ''' products that have them.
    ''' </summary>
    Private Sub GuardaProducto(id As Integer)
        If TextBoxprnom.Text.Trim = "" Then
            MsgBox("Falta poner el nombre del producto")
            Exit Sub
        End If
        If ComboBoxprcat.SelectedIndex < 0 Or ComboBoxprfam.SelectedIndex < 0 Or ComboBoxpruni.SelectedIndex < 0 Or ComboBoxprtpeso.SelectedIndex < 0 Then
            MsgBox("Falta poner la categoría, la familia, la presentación o el tipo de peso")
            Exit Sub
        End If
        If TextBoxprpeso.Text.Trim <> "" And Not IsNumeric(TextBoxprpeso.Text) Then
            MsgBox("Peso no valido", MsgBoxStyle.Critical)
            TextBoxprpeso.Select()
            Exit Sub
        End If
        If ComboBoxpriva.SelectedIndex < 0 Then
            MsgBox("Falta poner el IVA")
            Exit Sub
        End If
        TextBoxprnom.Text = TextBoxprnom.Text.Trim.ToUpper

        Dim textoSQL As String
        If id = 0 Then
            ' PRID is not an identity: the next number is taken in the same statement.
            textoSQL = "insert into PEDIDOSPRODUCTOS (PRID,PRNOMBRE,PRIDCATEGORIA,PRIDFAMILIA,PRTIPOUNIDAD,PRTIPOBEBIDA,PRPESO,PRTIPOPESO,PRIVA)
            select isnull(max(PRID),0) + 1,@PRNOMBRE,@PRIDCATEGORIA,@PRIDFAMILIA,@PRTIPOUNIDAD,@PRTIPOBEBIDA,@PRPESO,@PRTIPOPESO,@PRIVA
            from PEDIDOSPRODUCTOS"
        Else
            textoSQL = "update PEDIDOSPRODUCTOS set PRNOMBRE = @PRNOMBRE,PRIDCATEGORIA = @PRIDCATEGORIA,PRIDFAMILIA = @PRIDFAMILIA,
            PRTIPOUNIDAD = @PRTIPOUNIDAD,PRTIPOBEBIDA = @PRTIPOBEBIDA,PRPESO = @PRPESO,PRTIPOPESO = @PRTIPOPESO,PRIVA = @PRIVA
            where PRID = @PRID"
        End If
        ' The drink type is optional (Añadir albarán joins it with a left join).
        If Consulta(textoSQL, "No se ha podido guardar el producto", "@PRNOMBRE", TextBoxprnom.Text,
                    "@PRIDCATEGORIA", ComboBoxprcat.SelectedValue, "@PRIDFAMILIA", ComboBoxprfam.SelectedValue,
                    "@PRTIPOUNIDAD", ComboBoxpruni.SelectedValue, "@PRTIPOBEBIDA", If(ComboBoxprbeb.SelectedValue, DBNull.Value),
                    "@PRPESO", If(TextBoxprpeso.Text.Trim = "", DBNull.Value, CObj(CDec(TextBoxprpeso.Text))),
                    "@PRTIPOPESO", ComboBoxprtpeso.SelectedValue, "@PRIVA", CInt(ComboBoxpriva.Text), "@PRID", id) Is Nothing Then Exit Sub
        CargaProductos()
        MsgBox(If(id = 0, "Producto añadido con exito", "Producto modificado con exito"))
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        GuardaProducto(0)
    End Sub

    Private Sub PictureBoxmodprod_Click(sender As Object, e As EventArgs) Handles PictureBoxmodprod.Click
        If LaIDProd = 0 Then
            MsgBox("No se ha seleccionado ningun producto")
            Exit Sub
        End If
        GuardaProducto(LaIDProd)
    End Sub

    ''' <summary>
    ''' Copies the picked product into the fields and remembers its PRID for Modificar.
    ''' </summary>
    Private Sub DataGridViewdatos_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewdatos.RowHeaderMouseClick
        Dim row As DataGridViewRow = DataGridViewdatos.Rows(e.RowIndex)
        LaIDProd = row.Cells("PRID").Value
        TextBoxprnom.Text = row.Cells("PRNOMBRE").Value
        ComboBoxprcat.SelectedValue = row.Cells("PRIDCATEGORIA").Value
        ComboBoxprfam.SelectedValue = row.Cells("PRIDFAMILIA").Value
        ComboBoxpruni.SelectedValue = row.Cells("PRTIPOUNIDAD").Value
        ComboBoxprtpeso.SelectedValue = row.Cells("PRTIPOPESO").Value
        If IsDBNull(row.Cells("PRTIPOBEBIDA").Value) Then
            ComboBoxprbeb.SelectedIndex = -1
        Else
            ComboBoxprbeb.SelectedValue = row.Cells("PRTIPOBEBIDA").Value
        End If
        TextBoxprpeso.Text = Convert.ToString(row.Cells("PRPESO").Value)
        ComboBoxpriva.Text = Convert.ToString(row.Cells("PRIVA").Value)
    End Sub

    Private Sub PictureBoxlimprod_Click(sender As Object, e As EventArgs) Handles PictureBoxlimprod.Click
        LaIDProd = 0
        TextBoxprnom.Text = ""
        TextBoxprpeso.Text = ""
        For Each combo As ComboBox In {ComboBoxprcat, ComboBoxprfam, ComboBoxpruni, ComboBoxprbeb, ComboBoxprtpeso, ComboBoxpriva}
            combo.SelectedIndex = -1
        Next
    End Sub
End Class
