Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    ''' <summary>
    ''' Field initializers run before the constructor body, so the connection exists, unopened,
    ''' before InitializeComponent.
    ''' </summary>
    Dim ConexionPrivaviaH As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
    Dim dtLimpia As New DataTable
    Dim celdapc As New DataGridViewCheckBoxColumn
    Dim celdapch As New DataGridViewCheckBoxColumn
    Dim celdapcho As New DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Fields declared without As are typed Object, so arithmetic on them is late-bound.
    ''' </summary>
    Dim contaCOM2h = 0
    Dim contaCOM2 = 0
    Dim contaCOM2o = 0
    Dim tIPOdOCAH = 2
    Dim PARENTESCO = "00"
    Dim EsMenor = 0
    Dim dt8X2 As New DataTable
    Dim dt62syf As New DataTable 'Aqui se almacenan los datos de la grilla verMas
    Dim provselec = "0"
    Dim Munselec = "0"
    Dim Munselec2 = "0"
    Dim listaErrores As New List(Of TError)
    Dim dtPaises As New DataTable
    Dim filteredDt As New DataTable
    Dim suppressTextChanged As Boolean = False
    Private originalItems As New List(Of LisPais)
    Dim gusrdarcambios = 0
    Dim idcliacambiar = 0
    Dim filteredList As New List(Of DataRow)
    Dim PaisAlfa As String = String.Empty
    Dim firstLoadCompleted As Boolean = False ' Variable para rastrear si el cuadro ya fue cargado por completo

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
