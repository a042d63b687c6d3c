' Partial class of the main form, holding the menu items, a few runtime fields and the form's
' construction and disposal. The menu item fields are declared WithEvents, so any Sub in the class
' with a Handles clause can react to their clicks. Construction runs the field initializers first,
' including a SQL connection built from the shared connection string, and then
' InitializeComponent. Dispose releases the designer's component container before handing off to
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties Handles clauses to whatever item the field currently holds, so assigning a
    ''' different item to a field moves its handlers to that item.
    ''' </summary>
    Friend WithEvents MenusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccesoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlAlbaranesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuadranteOcupaciónToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuadranteOcupaciónToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrevisiónComedorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CofiguraciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HabitacionesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsuariosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarPreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HabitacionesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenúYRegimenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuadrantesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OcupaciónRestauranteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OcupaciónHabitacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorTipoDeHabitacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrevisiónComedorToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LimiteRestauranteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IgnacioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FerrazToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListadoGuardiaCivilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuevaReservaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReservarSalónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GestiónSalonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CuadranteSalonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BloqueoHabitacionesEnLaWebToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TotalDisponibilidadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HospedadosPorDiasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerHabitaDispToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuevaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListadoHabitacionesOcupadasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FacturarSalonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GestionReservas2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReservarHabitaciones3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReservarPorTipoHabToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReservasWebToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BolqueoWebToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are private to the form and stay Nothing until code assigns them.
    ''' </summary>
    Dim BotonArriba As Button
    Dim Botoncierra As Button
    Dim MIpanel As Panel
    Dim NomForm As String
    ''' <summary>
    ''' With no As clause, the type of this field depends on the project's Option Infer and Option
    ''' Strict settings; it starts at 0.
    ''' </summary>
    Dim avisado = 0

    Dim menuboton As ContextMenuStrip
    ''' <summary>
    ''' Field initializers run before the constructor body, so this connection exists before
    ''' InitializeComponent; creating a SqlConnection does not open it.
    ''' </summary>
    Dim ConexionShercoh As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so nothing may use them
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if releasing the
        ' components throws.
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched; components is Nothing if no designer component needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form then disposes its child controls and releases the window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
