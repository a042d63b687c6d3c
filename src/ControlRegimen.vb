''' <summary>
''' Configuración › Cambiar precios › Menú y regimen: the prices of each régimen (TIPOCOMIDA.TCOPRECIO,
''' read by new reservations) and of each menu (TIPOSMENU.MEUPRECIO), changed in the grids and saved
''' with Guardar.
''' </summary>
Public Class ControlRegimen
    Inherits PantallaConsulta

    Public Sub New()
        Name = "ControlRegimen"
        Text = "Menú y regimen"
        DosTablas()
    End Sub

    ''' <summary>
    ''' Both lists are read before either grid is filled, so if either query returns Nothing neither
    ''' grid is shown.
    ''' </summary>
    Private Sub ControlRegimen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim regimen = Consulta("SELECT TCOID,TCONOMBRE,TCOPRECIO FROM SHERCOGESTIONHOTEL.dbo.TIPOCOMIDA order by TCOID", "No se ha podido recuperar los regímenes")
        Dim menus = Consulta("SELECT MEUID,MEUNOMBRE,MEUPRECIO FROM TPVHOSPEDERIA.dbo.TIPOSMENU order by MEUID", "No se ha podido recuperar los menús")
        If regimen Is Nothing Or menus Is Nothing Then Exit Sub
        MuestraTabla(DataGridViewdatos, regimen, "Código", "Régimen", "Precio")
        MuestraTabla(DataGridViewdatos2, menus, "Código", "Menú", "Precio")
        ' Only the price column can be edited.
        For Each rejilla As DataGridView In {DataGridViewdatos, DataGridViewdatos2}
            rejilla.ReadOnly = False
            rejilla.Columns(0).ReadOnly = True
            rejilla.Columns(1).ReadOnly = True
        Next
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        ' EndEdit commits a cell still being typed in, so its price reaches the DataTable before
        ' the checks and the save read it.
        DataGridViewdatos.EndEdit()
        DataGridViewdatos2.EndEdit()
        Dim regimen As DataTable = DataGridViewdatos.DataSource
        Dim menus As DataTable = DataGridViewdatos2.DataSource
        If regimen Is Nothing Or menus Is Nothing Then Exit Sub
        ' One empty or negative price in either grid stops the whole save; zero passes. For
        ' example, a menu at -1 shows the message and nothing is written.
        If regimen.Select("TCOPRECIO is null or TCOPRECIO < 0").Length > 0 Or menus.Select("MEUPRECIO is null or MEUPRECIO < 0").Length > 0 Then
            MsgBox("Falta poner el precio o es negativo", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The régimen prices are saved first; if that call fails, the menus are not tried. A menu
        ' failure comes after the régimen call has already succeeded.
        If Not GuardaFilas(regimen, "", "update SHERCOGESTIONHOTEL.dbo.TIPOCOMIDA set TCOPRECIO = @TCOPRECIO where TCOID = @TCOID") Then Exit Sub
        If Not GuardaFilas(menus, "", "update TPVHOSPEDERIA.dbo.TIPOSMENU set MEUPRECIO = @MEUPRECIO where MEUID = @MEUID") Then Exit Sub
        MsgBox("Precios guardados con exito")
    End Sub
End Class
