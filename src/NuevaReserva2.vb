' Declares, for a partial Windows Forms form, a set of controls, a SQL Server connection field, a
' DataTable field and three untyped fields that other parts of the class can use.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any part of this partial class attach handlers to these controls' events
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents ComboBoxcddondeinv2 As ComboBox
    Friend WithEvents CheckBoxcdinvitacion2 As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBoxobmant As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBoxobpisos As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBoxobcocina As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBoxobrest As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents CheckBoxMPAlmuerzo As CheckBox
    Friend WithEvents Panel1Banco As Panel
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBoxnrbANCO As TextBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents CheckBoxNRTrans As CheckBox
    Friend WithEvents CheckBoxNRTarj As CheckBox
    Friend WithEvents Label36 As Label
    Friend WithEvents CheckBoxNREfect As CheckBox
    Friend WithEvents CheckBoxNRDestino As CheckBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBoxnummenores As TextBox

    Dim ConexionPrivaviaH As SqlConnection
    ''' <summary>
    ''' With no As clause or initializer, this field, TipoDoc and ReservaReservada are typed Object,
    ''' which compiles only under Option Strict Off.
    ''' </summary>
    Dim ElIDCliente
    Dim dtLimpia As DataTable
    Dim TipoDoc
    Dim ReservaReservada

End Class
