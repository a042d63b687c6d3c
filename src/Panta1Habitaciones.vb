' Declares part of a Windows Forms form class, adding a SQL Server connection field and a loosely
' typed field next to the designer's component container.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Management


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes this field private, and it holds Nothing until some code assigns a
    ''' connection.
    ''' </summary>
    Dim ConexionPrivaviaH As SqlConnection
    ''' <summary>
    ''' Typed As Object, so it can hold any value.
    ''' </summary>
    Dim cuantashabitaciones As Object

End Class
