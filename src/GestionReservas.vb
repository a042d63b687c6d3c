' Form class that declares a data grid, a date picker and four picture boxes with a few working
' fields, runs InitializeComponent on construction and releases its component container on
' disposal.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridViewsinaigth As DataGridView
    Friend WithEvents DateTimePickersinasig As DateTimePicker
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBoxNRBOTHABITA As PictureBox
    Friend WithEvents PictureBox8 As PictureBox

    Dim dtLimpia As New DataTable
    Dim celdapgr As New DataGridViewCheckBoxColumn
    Dim contaCOM2 = 0

    Dim causasinfac = ""

    ''' <summary>
    ''' InitializeComponent has to run first so the WithEvents controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
