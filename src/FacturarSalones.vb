' Designer-backed form whose constructor builds its controls and lets the DataGridVParaFacturar
' grid accept drops, and whose disposal releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FacturarSalones
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Labeltotp As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents FolderBrowserDialogfacS As FolderBrowserDialog

    Dim NuevNumFac = ""
    Dim Simplificada = "N"

    ''' <summary>
    ''' InitializeComponent has to run first, because DataGridVParaFacturar exists only after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Lines dragged from the pending grid are dropped on the draft.
        DataGridVParaFacturar.AllowDrop = True
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even when releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
