' Defines a Windows Forms form built from panels, labels, text boxes and a picture box, plus
' form-level fields holding reservation data. The constructor creates the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ModificarReserva
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBoxobmant As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBoxobpisos As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBoxobcocina As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBoxobrest As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox4 As PictureBox

    'DEFINIR VARIABLES
    Dim tIPOdOCAH = 2
    ''' <summary>
    ''' These Object fields start as a boxed 0 or "", so later assignments and comparisons with them
    ''' are late-bound.
    ''' </summary>
    Dim ElIDClienteMR As Object = 0

    Dim nombreant As Object = ""
    Dim ape1ant As Object = ""
    Dim ape2ant As Object = ""
    Dim telefant As Object = ""
    Dim paxant As Object = ""
    Dim fechainiant As Object = ""
    Dim fechafinant As Object = ""
    Dim correoant As Object = ""

    Dim precioPersonaant As Object = ""
    Dim PrecioCerradoant As Object = ""

    Dim empresant As Object = ""
    Dim obserant As Object = ""
    Dim grupoant As Object = ""
    Dim regimenant As Object = ""
    Dim valfecha As Object = 0

    Dim procenant As Object = 0
    Dim tipocomidaantg As Object = ""

    ''' <summary>
    ''' Both dates hold DateTime.MinValue until code assigns them.
    ''' </summary>
    Dim fechainicial As DateTime
    Private fechainicialfin As DateTime

    ''' <summary>
    ''' These Decimal values start at zero.
    ''' </summary>
    Dim predes As Decimal = 0
    Dim precomp As Decimal = 0
    Dim premed As Decimal = 0

End Class
