' Holds the form's fields, builds the designer controls in the constructor, and releases the
' designer components when the form is disposed.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim ConexionPrivaviaH As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
    Dim cuantashabitaciones = 0
    Dim dtLimpia As New DataTable
    Dim quienInvita = ""
    Dim melosllevo = 0
    Dim melosllevoHab = ""
    ''' <summary>
    ''' An upper bound of 5 gives six slots, indices 0 through 5.
    ''' </summary>
    Dim Clienteparaañadir(5)
    Dim CuantosClientes = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
