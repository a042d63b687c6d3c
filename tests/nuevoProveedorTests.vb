''' <summary>
''' Proveedores › Nuevo Proveedor: register suppliers and edit one with the IBAN check, through the
''' screen's own buttons.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class nuevoProveedorTests

    ''' <summary>
    ''' Runs after every test in this class, so each test starts without windows left open by the
    ''' one before.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Fills every field the save buttons read. Phone, contact and periodicity are fixed, so a call
    ''' changes only name, CIF, category, payment and IBAN, overwriting whatever an earlier call
    ''' left.
    ''' </summary>
    Private Shared Sub Rellenar(p As nuevoProveedor, nombre As String, cif As String, categoria As String, pago As String, iban As String)
        p.TextBoxNOMpro.Text = nombre
        p.TextBoxcifpro.Text = cif
        p.TextBoxtelefpro.Text = "600 111 222"
        p.TextBoxcontpro.Text = "luis"
        p.ComboBoxCatpro.Text = categoria
        p.ComboBoxpagopro.Text = pago
        p.ComboBoxproperi.Text = "Mensual"
        p.MaskedTextBoxPROBANCO.Text = iban
    End Sub

    <Test>
    Public Sub AltaDeDosProveedores()
        Dim p As New nuevoProveedor()
        p.Show()
        ' CIF and category are left empty so the first save stops at the CIF message. The second
        ' save, after the CIF is filled, stops at the category message, which shows the checks run
        ' in that order.
        Rellenar(p, "Frutas Alta Uno", "", "", "Tarjeta", "")
        Responder()
        Pulsar(p.PictureBoxguapro)
        Assert.That(Todo(), Does.Contain("Falta poner el CIF/DNI"))
        p.TextBoxcifpro.Text = "B11111111"
        Responder()
        Pulsar(p.PictureBoxguapro)
        Assert.That(Todo(), Does.Contain("Falta poner la categoría"))

        For Each alta In {("Frutas Alta Uno", "B11111111", "Bebidas", "Tarjeta"), ("Limpiezas Alta Dos", "B22222222", "Limpieza", "Domiciliado")}
            Rellenar(p, alta.Item1, alta.Item2, alta.Item3, alta.Item4, "ES9121000418450200051332")
            Responder()
            Pulsar(p.PictureBoxguapro)
            Assert.That(Todo(), Does.Contain("Proveedor añadido con exito"))
        Next
        ' The VB Like pattern keeps only names with " ALTA " in them, so suppliers already in the
        ' grid are ignored. The grid shows the names in capitals, and the list is compared in
        ' order.
        Dim filas = p.DataGridViewnprov.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells("PRONOMBRE").Value) Like "* ALTA *").
            Select(Function(r) String.Join("|", r.Cells("PRONOMBRE").Value, r.Cells("PROCATNOMBRE").Value, r.Cells("FormaPago").Value)).ToList()
        Assert.That(filas, [Is].EqualTo({"FRUTAS ALTA UNO|Bebidas|Tarjeta", "LIMPIEZAS ALTA DOS|Limpieza|Domiciliado"}))
    End Sub

    <Test>
    Public Sub ProveedorConDatosSinRellenarSeElige()
        ' Only name, category and CIF are given. SCOPE_IDENTITY in the same batch returns the new
        ' PROID.
        Dim id = Valor("insert into PROVEEDORES (PRONOMBRE,PROIDCATEGORIA,PROCIF) values ('HUEVOS SIN DATOS',2,'B44444444'); select SCOPE_IDENTITY()")
        Dim p As New nuevoProveedor()
        p.Show()
        ' Clicking the row header loads that supplier into the fields. The phone and contact it
        ' never had come back as empty text.
        CabeceraFila(p.DataGridViewnprov, p.DataGridViewnprov.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("proid").Value = id).Index)
        Assert.That({p.TextBoxNOMpro.Text, p.TextBoxcifpro.Text, p.TextBoxtelefpro.Text, p.TextBoxcontpro.Text}, [Is].EqualTo({"HUEVOS SIN DATOS", "B44444444", "", ""}))
    End Sub

    <Test>
    Public Sub ModificarProveedorCompruebaElIban()
        ' Category 2 is the one the combo shows as Bebidas. Payment is stored as the code '3'.
        Dim id = Valor("insert into PROVEEDORES (PRONOMBRE,PRODIRECCION,PROCP,PROLOCALIDAD,PROPROVINCIA,PROMOVIL,PROFIJO,PROCONTACTO,PROIDCATEGORIA,PROFORMAPAGO,PROOBSERVACION,PROCIF,PROEMAIL,PROBANCO,PROPERIOCIDAD)
            values ('BODEGAS MODIFICA','CALLE 1','28001','MADRID','MADRID','600000001','','PEPE',2,'3','','B33333333','b@example.com','','MENSUAL'); select SCOPE_IDENTITY()")
        Dim p As New nuevoProveedor()
        p.Show()
        Dim fila = p.DataGridViewnprov.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("proid").Value = id)
        CabeceraFila(p.DataGridViewnprov, fila.Index)
        Assert.That({p.TextBoxNOMpro.Text, p.ComboBoxCatpro.Text, p.TextBoxcontpro.Text}, [Is].EqualTo({"BODEGAS MODIFICA", "Bebidas", "PEPE"}))

        p.TextBoxcontpro.Text = "ana"
        p.ComboBoxpagopro.Text = "Transferencia"
        ' Only the last digit differs from the IBAN used further down. Any single-digit change
        ' alters the mod-97 remainder, so the check digits fail.
        p.MaskedTextBoxPROBANCO.Text = "ES9121000418450200051333"
        Responder()
        Pulsar(p.PictureBox1)
        Assert.That(Todo(), Does.Contain("IBAN no valido"))
        ' The rejected IBAN leaves the stored row untouched, and the contact is still PEPE.
        Assert.That(Valor("select PROCONTACTO from PROVEEDORES where PROID = @p0", id), [Is].EqualTo("PEPE"))

        p.MaskedTextBoxPROBANCO.Text = "ES9121000418450200051332"
        Responder()
        Pulsar(p.PictureBox1)
        Assert.That(Todo(), Does.Contain("Proveedor Modificado con exito"))
        Dim guardado = Tabla("select PROCONTACTO,PROBANCO,PROIDCATEGORIA,PROFORMAPAGO from PROVEEDORES where PROID = @p0", id).Rows(0)
        ' The new contact is stored in capitals. Category and payment code keep their values.
        Assert.That(guardado.ItemArray, [Is].EqualTo({"ANA", "ES9121000418450200051332", 2, "3"}))
    End Sub
End Class
