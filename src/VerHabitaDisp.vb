' Declares designer-managed buttons, labels and panels for a Windows Forms form, plus fields for a
' SQL Server connection, a DataTable and a panel reference.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events.
    ''' </summary>
    Friend WithEvents Buttonh113 As Button
    Friend WithEvents Buttonh114 As Button
    Friend WithEvents Buttonh115 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents Buttonleyenda1 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Buttonleyenda2 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Panelcom3 As Panel
    Friend WithEvents Buttonleyenda3 As Button
    Friend WithEvents Panelcom2 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Panelcom1 As Panel
    Friend WithEvents Panel1Planta1r As Panel

    ''' <summary>
    ''' Stays Nothing until a connection is assigned.
    ''' </summary>
    Dim ConexionPrivaviaH As SqlConnection
    ''' <summary>
    ''' Declared without As, so it is typed Object.
    ''' </summary>
    Dim cuantashabitaciones
    Dim dtLimpia As DataTable
    ''' <summary>
    ''' Also typed Object, as it has no As clause.
    ''' </summary>
    Dim ultimahabitacion
    Dim ElPanel As Panel
End Class
