' Lets the user browse, add and edit suppliers stored in the PROVEEDORES table, shown in
' DataGridViewnprov and in the form's text boxes. Loading fills the grid from a join with
' CATEGORIAPROVEEDORES and binds the category combo. Clicking a row header copies that row into
' the fields and keeps its proid in LaIDProv. The two save buttons check the fields, map the
' payment text to a code, and run either a parameterised insert or an update keyed on LaIDProv.
' Both then reload the grid the same way loading does, and the update also checks the bank field
' with the IbanNet validator.
Imports System.Data.SqlClient
Imports IbanNet

Public Class nuevoProveedor

    Dim LaIDProv = 0
    ''' <summary>
    ''' Runs the supplier query first and the category query second, over one connection object. The
    ''' grid and the combo are both filled before the user can pick a row or save.
    ''' </summary>
    Private Sub nuevoProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Opens a connection from CadenaConexionPrivaviaH. If the connection is not open, the
        ' handler resets the cursor and leaves, and neither the grid nor the combo is filled.
        Dim conx As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        conx.Open()

        If conx.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The column order of this SELECT fixes the grid indexes used below: 0 to 8 are the
        ' visible data columns, 9 is the empty FormaPago text column, 10 is the PROFORMAPAGO code
        ' and 16 is proid. Because of the inner join, a supplier whose PROIDCATEGORIA has no
        ' matching PROCATID is not listed.
        Dim SqlProveedores As New SqlCommand("SELECT PRONOMBRE,PRODIRECCION,PROCP,PROLOCALIDAD,PROPROVINCIA,PROMOVIL,PROFIJO,PROCONTACTO,PROCATNOMBRE,'' as FormaPago,PROFORMAPAGO
        ,PROOBSERVACION,PROCIF,PROEMAIL,PROBANCO,PROPERIOCIDAD ,proid
        FROM SHERCOGESTIONHOTEL.dbo.PROVEEDORES
        inner join CATEGORIAPROVEEDORES on PROCATID = PROIDCATEGORIA
        order by PRONOMBRE", conx)

        ' Fill runs the SELECT into DTProv. On failure the message shows the exception text, the
        ' connection is closed and the handler returns before the grid is touched.
        Dim delasempres As New SqlDataAdapter(SqlProveedores)
        Dim DTProv As New DataTable

        Try
            delasempres.Fill(DTProv)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los proveedores" & ex.Message, MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            conx.Close()
            Exit Sub
        End Try
        ' Wrapping is turned on so long values such as addresses and observations grow the row
        ' height instead of being cut. The two back colours give alternating grey and white rows.
        DataGridViewnprov.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewnprov.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewnprov.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        ' Binding the table creates one column per SELECT field in query order, which is why the
        ' header and width settings below can address columns by index.
        DataGridViewnprov.DataSource = DTProv

        DataGridViewnprov.Columns(0).HeaderText = "Nombre"
        DataGridViewnprov.Columns(0).Width = 200
        DataGridViewnprov.Columns(1).HeaderText = "Dirección"
        DataGridViewnprov.Columns(1).Width = 200
        DataGridViewnprov.Columns(2).HeaderText = "CP"
        DataGridViewnprov.Columns(2).Width = 50
        DataGridViewnprov.Columns(3).HeaderText = "Localidad"
        DataGridViewnprov.Columns(3).Width = 120
        DataGridViewnprov.Columns(4).HeaderText = "Provincia"
        DataGridViewnprov.Columns(4).Width = 100
        DataGridViewnprov.Columns(5).HeaderText = "Movil"
        DataGridViewnprov.Columns(5).Width = 80
        DataGridViewnprov.Columns(6).HeaderText = "Fijo"
        DataGridViewnprov.Columns(6).Width = 80
        DataGridViewnprov.Columns(7).HeaderText = "Contacto"
        DataGridViewnprov.Columns(7).Width = 200
        DataGridViewnprov.Columns(8).HeaderText = "Categoría"
        DataGridViewnprov.Columns(8).Width = 70
        DataGridViewnprov.Columns(9).HeaderText = "Forma pago"
        DataGridViewnprov.Columns(9).Width = 150
        ' The numeric payment code is hidden but still read by name in the loop below, which
        ' writes its readable text into column 9.
        DataGridViewnprov.Columns(10).Visible = False
        DataGridViewnprov.Columns(11).HeaderText = "Observación"
        DataGridViewnprov.Columns(11).Width = 250
        DataGridViewnprov.Columns(12).HeaderText = "CIF"
        DataGridViewnprov.Columns(12).Width = 80
        DataGridViewnprov.Columns(13).HeaderText = "Email"
        DataGridViewnprov.Columns(13).Width = 150
        DataGridViewnprov.Columns(14).HeaderText = "Banco"
        DataGridViewnprov.Columns(14).Width = 200
        DataGridViewnprov.Columns(15).HeaderText = "Periocidad"
        DataGridViewnprov.Columns(15).Width = 100
        ' proid is hidden but kept in the grid, because the row-header click reads it into
        ' LaIDProv.
        DataGridViewnprov.Columns(16).Visible = False

        ' The connection is closed here, yet the category query below still works, because
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards.
        conx.Close()

        ' Turns each stored payment code into the text shown in the FormaPago column: for example
        ' a row with PROFORMAPAGO "3" gets "Transferencia". The same four pairs are used in
        ' reverse by the save handlers.
        For Each row As DataGridViewRow In DataGridViewnprov.Rows
            If row.Cells("PROFORMAPAGO").Value IsNot DBNull.Value Then
                Select Case row.Cells("PROFORMAPAGO").Value
                    Case "1"
                        row.Cells("FormaPago").Value = "Efectivo"
                    Case "2"
                        row.Cells("FormaPago").Value = "Tarjeta"
                    Case "3"
                        row.Cells("FormaPago").Value = "Transferencia"
                    Case "6"
                        row.Cells("FormaPago").Value = "Domiciliado"
                    ' Codes other than 1, 2, 3 and 6, and rows with a null code, leave FormaPago
                    ' as the empty string the query returned.
                    Case Else
                        ' Maneja otros casos si es necesario
                End Select
            End If
        Next

        ' Loads the category list that backs ComboBoxCatpro. PROCATID becomes the combo's value
        ' and is what the save handlers write to PROIDCATEGORIA.
        Dim SqlCategProveedores As New SqlCommand("SELECT  PROCATID,PROCATNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.CATEGORIAPROVEEDORES
        order by PROCATNOMBRE", conx)

        Dim delasempres2 As New SqlDataAdapter(SqlCategProveedores)
        Dim DTCatprov As New DataTable

        Try
            ' On failure the combo keeps whatever it had. No category list is bound and the
            ' handler ends.
            delasempres2.Fill(DTCatprov)
        Catch ex As Exception
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' DataSource is cleared first because Items.Clear is not allowed while a data source is
        ' bound.
        ComboBoxCatpro.DataSource = Nothing
        ComboBoxCatpro.Items.Clear()

        With ComboBoxCatpro
            .DataSource = DTCatprov
            .DisplayMember = "PROCATNOMBRE" ' Elemento visible
            .ValueMember = "PROCATID" ' Valor interno
            ' Blank text leaves no category shown as picked, so the save handlers' empty-category
            ' check applies until the user chooses one.
            .Text = ""
        End With

        conx.Close()

    End Sub

    ''' <summary>
    ''' Returns True only when IbanNet's IbanValidator accepts the text. Callers strip spaces before
    ''' calling, so a value typed as "AB12 3456" is checked as "AB123456".
    ''' </summary>
    Function CompruebaIBAN(IBAN As String) As Boolean
        Dim validator = New IbanValidator()
        Dim result = validator.Validate(IBAN)
        CompruebaIBAN = result.IsValid
    End Function


    ''' <summary>
    ''' Adds a new supplier. Only CIF, name and category are required here, and the IBAN is not
    ''' validated.
    ''' </summary>
    Private Sub PictureBoxguapro_Click(sender As Object, e As EventArgs) Handles PictureBoxguapro.Click

        ' Each check shows a message and returns before any connection is opened, so nothing is
        ' written while a required field is blank.
        If TextBoxcifpro.Text.Trim = "" Then
            MsgBox("Falta poner el CIF/DNI")
            Exit Sub
        End If

        If TextBoxNOMpro.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If

        If ComboBoxCatpro.Text.Trim = "" Then
            MsgBox("Falta poner la categoría")
            Exit Sub
        End If

        ' Maps the payment combo text to the code stored in PROFORMAPAGO: Efectivo 1, Tarjeta 2,
        ' Transferencia 3, Domiciliado 6. The match is exact after trimming, so "efectivo" in
        ' lower case falls to Case Else.
        Dim IDFORMA As String = "1"

        Select Case ComboBoxpagopro.Text.Trim
            Case "Efectivo"
                IDFORMA = "1"

            Case "Tarjeta"
                IDFORMA = "2"

            Case "Transferencia"
                IDFORMA = "3"

            Case "Domiciliado"
                IDFORMA = "6"

            ' Any other text, an empty one included, stops the insert and puts focus back on the
            ' payment combo.
            Case Else
                MsgBox("Forma de pago no valida", MsgBoxStyle.Critical)
                ComboBoxpagopro.Select()
                Exit Sub
        End Select

        ' The boxes are upper-cased in place, so both the stored values and the form show upper
        ' case afterwards; for example "calle mayor" becomes "CALLE MAYOR". Postcode, phones, CIF
        ' and email are stored as typed.
        TextBoxNOMpro.Text = TextBoxNOMpro.Text.ToUpper
        TextBoxdirpro.Text = TextBoxdirpro.Text.ToUpper
        TextBoxlocpro.Text = TextBoxlocpro.Text.ToUpper
        TextBoxpropro.Text = TextBoxpropro.Text.ToUpper
        TextBoxcontpro.Text = TextBoxcontpro.Text.ToUpper
        TextBoxobsrpro.Text = TextBoxobsrpro.Text.ToUpper
        ComboBoxproperi.Text = ComboBoxproperi.Text.ToUpper

        ' The connection is opened only after all checks pass. When it does not open, the handler
        ' returns before building the insert.
        Dim conx As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        conx.Open()

        If conx.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Spaces are stripped from the bank field and the result is written back into the masked
        ' box, which is then read for @PROBANCO.
        MaskedTextBoxPROBANCO.Text = Replace(MaskedTextBoxPROBANCO.Text, " ", "")

        ' Every value goes in through a parameter, so text such as a name holding an apostrophe
        ' cannot change the statement. PROID is not listed, so its value comes from the database.
        Dim InsertarProveedor As String = "insert into PROVEEDORES
        (PRONOMBRE,PRODIRECCION,PROCP,PROLOCALIDAD,PROPROVINCIA,PROMOVIL,PROFIJO,PROCONTACTO,PROIDCATEGORIA,PROFORMAPAGO
        ,PROOBSERVACION,PROCIF,PROEMAIL,PROBANCO,PROPERIOCIDAD )
        values (@PRONOMBRE,@PRODIRECCION,@PROCP,
        @PROLOCALIDAD,@PROPROVINCIA,@PROMOVIL,@PROFIJO,
        @PROCONTACTO,@PROIDCATEGORIA,@PROFORMAPAGO,@PROOBSERVACION
        ,@PROCIF,@PROEMAIL,@PROBANCO,@PROPERIOCIDAD)"

        Dim comand As New SqlCommand(InsertarProveedor, conx)
        comand.Parameters.AddWithValue("@PRONOMBRE", TextBoxNOMpro.Text.Trim)
        comand.Parameters.AddWithValue("@PRODIRECCION", TextBoxdirpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCP", TextBoxcppro.Text.Trim)
        comand.Parameters.AddWithValue("@PROLOCALIDAD", TextBoxlocpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROPROVINCIA", TextBoxpropro.Text.Trim)
        comand.Parameters.AddWithValue("@PROMOVIL", TextBoxtelefpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROFIJO", TextBoxfijopro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCONTACTO", TextBoxcontpro.Text.Trim)
        ' SelectedValue is the bound PROCATID of the chosen category. When no list item is
        ' selected it is Nothing, and an empty string is passed instead.
        comand.Parameters.AddWithValue("@PROIDCATEGORIA", If(ComboBoxCatpro.SelectedValue, ""))
        comand.Parameters.AddWithValue("@PROFORMAPAGO", IDFORMA)
        comand.Parameters.AddWithValue("@PROOBSERVACION", TextBoxobsrpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCIF", TextBoxcifpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROEMAIL", TextBoxemailpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROBANCO", MaskedTextBoxPROBANCO.Text.Trim)
        comand.Parameters.AddWithValue("@PROPERIOCIDAD", ComboBoxproperi.Text.Trim)
        ' Fill runs the INSERT through the adapter. The statement returns no rows, so DT stays
        ' empty and is not used afterwards. Any SQL error, such as a rejected duplicate, is
        ' reported with its message and ends the handler.
        Dim comand2 As New SqlDataAdapter(comand)
        Dim DT As New DataTable

        Try
            comand2.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido insertar el nuevo proveedor, posiblemente ya este repetido" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            conx.Close()
            Exit Sub
        End Try


        ' Reloads the grid with the same query, headers and payment text as the load handler, so
        ' the new supplier appears in name order.
        Dim SqlProveedores As New SqlCommand("SELECT PRONOMBRE,PRODIRECCION,PROCP,PROLOCALIDAD,PROPROVINCIA,PROMOVIL,PROFIJO,PROCONTACTO,PROCATNOMBRE,'' as FormaPago,PROFORMAPAGO
        ,PROOBSERVACION,PROCIF,PROEMAIL,PROBANCO,PROPERIOCIDAD ,proid
        FROM SHERCOGESTIONHOTEL.dbo.PROVEEDORES
        inner join CATEGORIAPROVEEDORES on PROCATID = PROIDCATEGORIA
        order by PRONOMBRE", conx)

        Dim delasempres As New SqlDataAdapter(SqlProveedores)
        Dim DTProv As New DataTable

        Try
            delasempres.Fill(DTProv)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los proveedores" & ex.Message, MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            conx.Close()
            Exit Sub
        End Try
        DataGridViewnprov.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewnprov.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewnprov.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViewnprov.DataSource = DTProv

        DataGridViewnprov.Columns(0).HeaderText = "Nombre"
        DataGridViewnprov.Columns(0).Width = 200
        DataGridViewnprov.Columns(1).HeaderText = "Dirección"
        DataGridViewnprov.Columns(1).Width = 200
        DataGridViewnprov.Columns(2).HeaderText = "CP"
        DataGridViewnprov.Columns(2).Width = 50
        DataGridViewnprov.Columns(3).HeaderText = "Localidad"
        DataGridViewnprov.Columns(3).Width = 120
        DataGridViewnprov.Columns(4).HeaderText = "Provincia"
        DataGridViewnprov.Columns(4).Width = 100
        DataGridViewnprov.Columns(5).HeaderText = "Movil"
        DataGridViewnprov.Columns(5).Width = 80
        DataGridViewnprov.Columns(6).HeaderText = "Fijo"
        DataGridViewnprov.Columns(6).Width = 80
        DataGridViewnprov.Columns(7).HeaderText = "Contacto"
        DataGridViewnprov.Columns(7).Width = 200
        DataGridViewnprov.Columns(8).HeaderText = "Categoría"
        DataGridViewnprov.Columns(8).Width = 70
        DataGridViewnprov.Columns(9).HeaderText = "Forma pago"
        DataGridViewnprov.Columns(9).Width = 150
        DataGridViewnprov.Columns(10).Visible = False
        DataGridViewnprov.Columns(11).HeaderText = "Observación"
        DataGridViewnprov.Columns(11).Width = 250
        DataGridViewnprov.Columns(12).HeaderText = "CIF"
        DataGridViewnprov.Columns(12).Width = 80
        DataGridViewnprov.Columns(13).HeaderText = "Email"
        DataGridViewnprov.Columns(13).Width = 150
        DataGridViewnprov.Columns(14).HeaderText = "Banco"
        DataGridViewnprov.Columns(14).Width = 200
        DataGridViewnprov.Columns(15).HeaderText = "Periocidad"
        DataGridViewnprov.Columns(15).Width = 100
        DataGridViewnprov.Columns(16).Visible = False

        conx.Close()

        ' Rebinding created fresh rows, so the payment text has to be filled in again here.
        For Each row As DataGridViewRow In DataGridViewnprov.Rows
            If row.Cells("PROFORMAPAGO").Value IsNot DBNull.Value Then
                Select Case row.Cells("PROFORMAPAGO").Value
                    Case "1"
                        row.Cells("FormaPago").Value = "Efectivo"
                    Case "2"
                        row.Cells("FormaPago").Value = "Tarjeta"
                    Case "3"
                        row.Cells("FormaPago").Value = "Transferencia"
                    Case "6"
                        row.Cells("FormaPago").Value = "Domiciliado"
                    Case Else
                        ' Maneja otros casos si es necesario
                End Select
            End If
        Next
        ' Shown only when both the insert and the reload succeeded, since every failure path
        ' returns earlier.
        MsgBox("Proveedor añadido con exito")

    End Sub

    ''' <summary>
    ''' Saves changes to the picked supplier. It needs more fields than adding does: at least one
    ''' phone, a contact, a payment method and a valid IBAN.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' These checks run in order and stop at the first blank field, so the user sees one
        ' message at a time.
        If TextBoxcifpro.Text.Trim = "" Then
            MsgBox("Falta poner el CIF/DNI")
            Exit Sub
        End If

        If TextBoxNOMpro.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If

        ' Both phone boxes are tested, and the message appears only when both are blank; either a
        ' mobile or a landline alone is enough.
        If TextBoxtelefpro.Text.Trim = "" And TextBoxfijopro.Text.Trim = "" Then
            MsgBox("Falta poner algún teléfono")
            Exit Sub
        End If

        If TextBoxcontpro.Text.Trim = "" Then
            MsgBox("Falta poner la persona de contacto")
            Exit Sub
        End If

        If ComboBoxCatpro.Text.Trim = "" Then
            MsgBox("Falta poner la categoría")
            Exit Sub
        End If

        If ComboBoxpagopro.Text.Trim = "" Then
            MsgBox("Falta poner la forma de pago abitual")
            Exit Sub
        End If


        ' Same text-to-code mapping as in the insert handler. The empty case has already been
        ' caught above, so Case Else here handles only unknown text.
        Dim IDFORMA As String = "1"

        Select Case ComboBoxpagopro.Text.Trim
            Case "Efectivo"
                IDFORMA = "1"

            Case "Tarjeta"
                IDFORMA = "2"

            Case "Transferencia"
                IDFORMA = "3"

            Case "Domiciliado"
                IDFORMA = "6"

            Case Else
                MsgBox("Forma de pago no valida", MsgBoxStyle.Critical)
                ComboBoxpagopro.Select()
                Exit Sub
        End Select

        TextBoxNOMpro.Text = TextBoxNOMpro.Text.ToUpper
        TextBoxdirpro.Text = TextBoxdirpro.Text.ToUpper
        TextBoxlocpro.Text = TextBoxlocpro.Text.ToUpper
        TextBoxpropro.Text = TextBoxpropro.Text.ToUpper
        TextBoxcontpro.Text = TextBoxcontpro.Text.ToUpper
        TextBoxobsrpro.Text = TextBoxobsrpro.Text.ToUpper
        ComboBoxproperi.Text = ComboBoxproperi.Text.ToUpper

        ' The IBAN is checked with its spaces removed. An invalid value stops the update before
        ' any connection is opened and moves focus to the bank box.
        Dim IBAN = Replace(MaskedTextBoxPROBANCO.Text, " ", "")

        Dim ValorIBAN = CompruebaIBAN(IBAN)
        If ValorIBAN = False Then
            MsgBox("IBAN no valido", MsgBoxStyle.Critical)
            MaskedTextBoxPROBANCO.Select()
            Exit Sub
        End If


        Dim conx As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        conx.Open()

        If conx.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' LaIDProv is still 0 when no grid row header has been clicked since the form opened. The
        ' already open connection is closed before returning.
        If Trim(LaIDProv) = 0 Then
            MsgBox("No se ha seleccionado ningun proveedor")
            conx.Close()
            Exit Sub
        End If

        ' The bank value is stripped of spaces again here, so @PROBANCO gets the same spaceless
        ' form that passed CompruebaIBAN.
        Dim LaBBDDCobIBAN = MaskedTextBoxPROBANCO.Text
        LaBBDDCobIBAN = Replace(LaBBDDCobIBAN, " ", "")
        ' Spaces in the mobile number are removed and written back to the box; for example "600 11
        ' 22" becomes "6001122" before being stored.
        TextBoxtelefpro.Text = Replace(TextBoxtelefpro.Text, " ", "")

        ' Overwrites every editable column of the one row whose PROID matches LaIDProv. If no row
        ' matches, nothing changes and no error is raised, so the success message still appears.
        Dim Updateproveedor As String =
            (" update PROVEEDORES set PRONOMBRE = @PRONOMBRE,PRODIRECCION = @PRODIRECCION,
        PROCP = @PROCP,PROLOCALIDAD = @PROLOCALIDAD,PROPROVINCIA = @PROPROVINCIA,
        PROMOVIL = @PROMOVIL,PROFIJO = @PROFIJO,PROCONTACTO = @PROCONTACTO,
        PROIDCATEGORIA = @PROIDCATEGORIA,PROFORMAPAGO = @PROFORMAPAGO,PROOBSERVACION = @PROOBSERVACION,
        PROCIF = @PROCIF,PROEMAIL = @PROEMAIL,PROBANCO = @PROBANCO,
        PROPERIOCIDAD = @PROPERIOCIDAD
        where PROID = @PROID")

        Dim comand As New SqlCommand(Updateproveedor, conx)
        comand.Parameters.AddWithValue("@PRONOMBRE", TextBoxNOMpro.Text.Trim)
        comand.Parameters.AddWithValue("@PRODIRECCION", TextBoxdirpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCP", TextBoxcppro.Text.Trim)
        comand.Parameters.AddWithValue("@PROLOCALIDAD", TextBoxlocpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROPROVINCIA", TextBoxpropro.Text.Trim)
        comand.Parameters.AddWithValue("@PROMOVIL", TextBoxtelefpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROFIJO", TextBoxfijopro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCONTACTO", TextBoxcontpro.Text.Trim)
        ' Picking a grid row sets the combo's Text to the category name, which selects the
        ' matching bound item, so SelectedValue carries that category's PROCATID here.
        comand.Parameters.AddWithValue("@PROIDCATEGORIA", If(ComboBoxCatpro.SelectedValue, ""))
        comand.Parameters.AddWithValue("@PROFORMAPAGO", IDFORMA)
        comand.Parameters.AddWithValue("@PROOBSERVACION", TextBoxobsrpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROCIF", TextBoxcifpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROEMAIL", TextBoxemailpro.Text.Trim)
        comand.Parameters.AddWithValue("@PROBANCO", LaBBDDCobIBAN)
        comand.Parameters.AddWithValue("@PROPERIOCIDAD", ComboBoxproperi.Text.Trim)
        ' LaIDProv is the proid read from the grid's hidden column and is the only key of the
        ' update.
        comand.Parameters.AddWithValue("@PROID", LaIDProv)
        ' As in the insert, Fill simply runs the statement. DT receives no rows and is not read
        ' afterwards.
        Dim comand2 As New SqlDataAdapter(comand)
        Dim DT As New DataTable

        Try
            comand2.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido modificar el proveedor" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            conx.Close()
            Exit Sub
        End Try

        ' Reloads the grid so the edited values and any changed name order show at once, and
        ' repeats the same column setup.
        Dim SqlProveedores As New SqlCommand("SELECT PRONOMBRE,PRODIRECCION,PROCP,PROLOCALIDAD,PROPROVINCIA,PROMOVIL,PROFIJO,PROCONTACTO,PROCATNOMBRE,'' as FormaPago,PROFORMAPAGO
        ,PROOBSERVACION,PROCIF,PROEMAIL,PROBANCO,PROPERIOCIDAD ,proid
        FROM SHERCOGESTIONHOTEL.dbo.PROVEEDORES
        inner join CATEGORIAPROVEEDORES on PROCATID = PROIDCATEGORIA
        order by PRONOMBRE", conx)

        Dim delasempres As New SqlDataAdapter(SqlProveedores)
        Dim DTProv As New DataTable

        Try
            delasempres.Fill(DTProv)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los proveedores" & ex.Message, MsgBoxStyle.Critical)
            Cursor = System.Windows.Forms.Cursors.Default
            conx.Close()
            Exit Sub
        End Try
        DataGridViewnprov.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewnprov.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewnprov.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViewnprov.DataSource = DTProv

        DataGridViewnprov.Columns(0).HeaderText = "Nombre"
        DataGridViewnprov.Columns(0).Width = 200
        DataGridViewnprov.Columns(1).HeaderText = "Dirección"
        DataGridViewnprov.Columns(1).Width = 200
        DataGridViewnprov.Columns(2).HeaderText = "CP"
        DataGridViewnprov.Columns(2).Width = 50
        DataGridViewnprov.Columns(3).HeaderText = "Localidad"
        DataGridViewnprov.Columns(3).Width = 120
        DataGridViewnprov.Columns(4).HeaderText = "Provincia"
        DataGridViewnprov.Columns(4).Width = 100
        DataGridViewnprov.Columns(5).HeaderText = "Movil"
        DataGridViewnprov.Columns(5).Width = 80
        DataGridViewnprov.Columns(6).HeaderText = "Fijo"
        DataGridViewnprov.Columns(6).Width = 80
        DataGridViewnprov.Columns(7).HeaderText = "Contacto"
        DataGridViewnprov.Columns(7).Width = 200
        DataGridViewnprov.Columns(8).HeaderText = "Categoría"
        DataGridViewnprov.Columns(8).Width = 70
        DataGridViewnprov.Columns(9).HeaderText = "Forma pago"
        DataGridViewnprov.Columns(9).Width = 150
        DataGridViewnprov.Columns(10).Visible = False
        DataGridViewnprov.Columns(11).HeaderText = "Observación"
        DataGridViewnprov.Columns(11).Width = 250
        DataGridViewnprov.Columns(12).HeaderText = "CIF"
        DataGridViewnprov.Columns(12).Width = 80
        DataGridViewnprov.Columns(13).HeaderText = "Email"
        DataGridViewnprov.Columns(13).Width = 150
        DataGridViewnprov.Columns(14).HeaderText = "Banco"
        DataGridViewnprov.Columns(14).Width = 200
        DataGridViewnprov.Columns(15).HeaderText = "Periocidad"
        DataGridViewnprov.Columns(15).Width = 100
        DataGridViewnprov.Columns(16).Visible = False

        conx.Close()

        ' Fresh rows from the rebind need their payment text filled in again.
        For Each row As DataGridViewRow In DataGridViewnprov.Rows
            If row.Cells("PROFORMAPAGO").Value IsNot DBNull.Value Then
                Select Case row.Cells("PROFORMAPAGO").Value
                    Case "1"
                        row.Cells("FormaPago").Value = "Efectivo"
                    Case "2"
                        row.Cells("FormaPago").Value = "Tarjeta"
                    Case "3"
                        row.Cells("FormaPago").Value = "Transferencia"
                    Case "6"
                        row.Cells("FormaPago").Value = "Domiciliado"
                    Case Else
                        ' Maneja otros casos si es necesario
                End Select
            End If
        Next
        MsgBox("Proveedor Modificado con exito")

    End Sub

    ''' <summary>
    ''' Copies the picked supplier into the form so that the update button can save changes to it.
    ''' </summary>
    Private Sub DataGridViewnprov_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles DataGridViewnprov.RowHeaderMouseClick


        Dim LaBBDD As String

        ' With several rows selected, each pass overwrites the fields, so the form ends up holding
        ' the last row in SelectedRows and LaIDProv takes that row's proid.
        For Each row As DataGridViewRow In DataGridViewnprov.SelectedRows
            ' Sets the key the update handler checks and uses in its WHERE clause.
            LaIDProv = row.Cells("proid").Value
            ' Convert.ToString turns a DBNull cell into an empty string, so null columns leave the
            ' boxes empty rather than failing.
            TextBoxcifpro.Text = Convert.ToString(row.Cells("PROCIF").Value)
            TextBoxNOMpro.Text = Convert.ToString(row.Cells("PRONOMBRE").Value)
            TextBoxdirpro.Text = Convert.ToString(row.Cells("PRODIRECCION").Value)
            TextBoxcppro.Text = Convert.ToString(row.Cells("PROCP").Value)
            TextBoxlocpro.Text = Convert.ToString(row.Cells("PROLOCALIDAD").Value)
            TextBoxpropro.Text = Convert.ToString(row.Cells("PROPROVINCIA").Value)
            TextBoxtelefpro.Text = Convert.ToString(row.Cells("PROMOVIL").Value)
            TextBoxfijopro.Text = Convert.ToString(row.Cells("PROFIJO").Value)
            TextBoxcontpro.Text = Convert.ToString(row.Cells("PROCONTACTO").Value)

            ' The category is set by its display name rather than its id, so the combo picks the
            ' item whose PROCATNOMBRE matches.
            ComboBoxCatpro.Text = Convert.ToString(row.Cells("PROCATNOMBRE").Value)
            TextBoxobsrpro.Text = Convert.ToString(row.Cells("PROOBSERVACION").Value)
            TextBoxemailpro.Text = Convert.ToString(row.Cells("PROEMAIL").Value)
            ComboBoxproperi.Text = Convert.ToString(row.Cells("PROPERIOCIDAD").Value)


            ' The bank value is copied as stored, which is without spaces when it was saved by
            ' this form, and the masked box then formats it with its mask.
            LaBBDD = Convert.ToString(row.Cells("PROBANCO").Value)

            MaskedTextBoxPROBANCO.Text = LaBBDD


        Next
    End Sub

    ''' <summary>
    ''' Empties every input box and combo text so a new supplier can be typed in. The grid and
    ''' LaIDProv are left as they are.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        TextBoxcifpro.Text = ""
        TextBoxNOMpro.Text = ""
        TextBoxdirpro.Text = ""
        TextBoxcppro.Text = ""
        TextBoxlocpro.Text = ""
        TextBoxpropro.Text = ""
        TextBoxtelefpro.Text = ""
        TextBoxfijopro.Text = ""
        TextBoxcontpro.Text = ""
        ComboBoxCatpro.Text = ""
        TextBoxobsrpro.Text = ""
        TextBoxemailpro.Text = ""
        ComboBoxproperi.Text = ""
        MaskedTextBoxPROBANCO.Text = ""

    End Sub

    ''' <summary>
    ''' Closes this form and removes its launcher button from the main form's button strip.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Every control in Principal.FlowLayoutBotones whose text is "Nuevo Proveedor" is
        ' disposed, so the strip no longer shows an entry for this form.
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Nuevo Proveedor" Then ctrl.Dispose()
        Next
        ' The form is disposed before Close is called, which releases its controls and
        ' connection-bound tables along with it.
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
