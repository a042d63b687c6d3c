''' <summary>
''' Configuración › Menus: the menu types (TPVHOSPEDERIA TIPOSMENU: name, price, text printed on the
''' menu) and the dish categories (CATEGORIAMENU) that Control › Menús offers. Rows are changed, or
''' a new one typed in the blank row at the end of each grid, and saved with Guardar.
''' </summary>
Public Class ContrlMenus
    Inherits PantallaConsulta

    Public Sub New()
        Name = "ContrlMenus"
        Text = "Menus"
        DosTablas()
    End Sub

    Private Sub ContrlMenus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tipos = Consulta("SELECT MEUID,MEUNOMBRE,MEUPRECIO,metexto FROM TPVHOSPEDERIA.dbo.TIPOSMENU order by MEUID", "No se ha podido recuperar los tipos de menú")
        Dim categorias = Consulta("SELECT CMID,CMNOMBRE FROM TPVHOSPEDERIA.dbo.CATEGORIAMENU order by CMID", "No se ha podido recuperar las categorías")
        If tipos Is Nothing Or categorias Is Nothing Then Exit Sub
        MuestraTabla(DataGridViewdatos, tipos, "Código", "Tipo de menú", "Precio", "Texto")
        MuestraTabla(DataGridViewdatos2, categorias, "Código", "Categoría")
        ' The codes are given on saving. The blank row is a row of the table: Mono's grid fails when
        ' its own new row of a bound table is committed.
        tipos.Rows.Add()
        categorias.Rows.Add()
        For Each rejilla As DataGridView In {DataGridViewdatos, DataGridViewdatos2}
            rejilla.ReadOnly = False
            rejilla.Columns(0).ReadOnly = True
        Next
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        DataGridViewdatos.EndEdit()
        DataGridViewdatos2.EndEdit()
        Dim tipos As DataTable = DataGridViewdatos.DataSource
        Dim categorias As DataTable = DataGridViewdatos2.DataSource
        If tipos Is Nothing Or categorias Is Nothing Then Exit Sub
        For Each blanca In tipos.Select("MEUNOMBRE is null and MEUPRECIO is null and metexto is null", "", DataViewRowState.Added).Concat(categorias.Select("CMNOMBRE is null", "", DataViewRowState.Added))
            blanca.Delete()
        Next
        If tipos.Select("isnull(MEUNOMBRE,'') = ''").Length > 0 Or categorias.Select("isnull(CMNOMBRE,'') = ''").Length > 0 Then
            MsgBox("Falta poner el nombre", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If tipos.Select("MEUPRECIO is null or MEUPRECIO < 0").Length > 0 Then
            MsgBox("Falta poner el precio o es negativo", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The ids are not identities: each new row takes the next number in the same statement.
        If Not GuardaFilas(tipos, "insert into TPVHOSPEDERIA.dbo.TIPOSMENU (MEUID,MEUNOMBRE,MEUPRECIO,metexto)
            select isnull(max(MEUID),0) + 1,@MEUNOMBRE,@MEUPRECIO,@metexto from TPVHOSPEDERIA.dbo.TIPOSMENU",
            "update TPVHOSPEDERIA.dbo.TIPOSMENU set MEUNOMBRE = @MEUNOMBRE,MEUPRECIO = @MEUPRECIO,metexto = @metexto where MEUID = @MEUID") Then Exit Sub
        If Not GuardaFilas(categorias, "insert into TPVHOSPEDERIA.dbo.CATEGORIAMENU (CMID,CMNOMBRE)
            select isnull(max(CMID),0) + 1,@CMNOMBRE from TPVHOSPEDERIA.dbo.CATEGORIAMENU",
            "update TPVHOSPEDERIA.dbo.CATEGORIAMENU set CMNOMBRE = @CMNOMBRE where CMID = @CMID") Then Exit Sub
        ContrlMenus_Load(sender, e)
        MsgBox("Menús guardados con exito")
    End Sub
End Class
