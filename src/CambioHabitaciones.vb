' Partial Windows Forms class that holds a per-form SQL connection, client, document-type and
' reservation fields, and disposes its designer components before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The connection is built when the form is constructed but is not opened here.
    ''' </summary>
    Dim ConexionPrivaviaH As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
    Dim ElIDCliente = 0
    Dim dtLimpia As New DataTable()
    Dim TipoDoc = 2
    Dim ReservaReservada As Object, ca3fechainih As Date, nrfechafinh As Date

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
