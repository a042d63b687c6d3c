Imports System.ComponentModel
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field below is Friend WithEvents, so code anywhere in this assembly can reach
    ''' it, and handlers in this partial class can attach with a Handles clause. Assigning a new
    ''' instance to one of these fields moves those Handles bindings from the old control to the new
    ''' one automatically.
    ''' </summary>
    Friend WithEvents Labelreshasta As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Labelresdesde As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel50 As Panel
    Friend WithEvents CheckBoxresreforma As CheckBox
    Friend WithEvents CheckBoxressinrefor As CheckBox
    Friend WithEvents CheckBoxresignoraref As CheckBox
    Friend WithEvents CheckBoxressolosinbaño As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBoxresignorabaño As CheckBox
    Friend WithEvents Panel49 As Panel
    Friend WithEvents CheckBoxreslavabo As CheckBox
    Friend WithEvents CheckBoxresbañera As CheckBox
    Friend WithEvents CheckBoxresducha As CheckBox
    Friend WithEvents CheckBoxresWC As CheckBox
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents Label2 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Buttonh211 As Button
    Friend WithEvents Buttonh206 As Button
    Friend WithEvents Buttonh216 As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents CheckBoxh216 As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents DataGridViewtotales2 As DataGridView
    Friend WithEvents CheckBoxversaignados As CheckBox
    Friend WithEvents CheckBoxverpendientes As CheckBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents ComboBoxUsoReducido As ComboBox
    Friend WithEvents CheckBoxConUsoRed As CheckBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBoxObservaPis As TextBox
    Friend WithEvents ComboBoxsup As ComboBox
    Friend WithEvents ComboBoxcuna As ComboBox
    Friend WithEvents CheckBoxConCuna As CheckBox
    Friend WithEvents CheckBoxconsup As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents CheckBoxh211 As CheckBox
    Friend WithEvents CheckBoxh255 As CheckBox
    Friend WithEvents CheckBoxh225 As CheckBox
    Friend WithEvents CheckBoxh207 As CheckBox

#Region "Declaración de Variables"
    ''' <summary>
    ''' ElPanel is a plain field, not WithEvents, so Handles clauses cannot bind to it. Events on
    ''' the panel it refers to must be wired with AddHandler.
    ''' </summary>
    Dim ElPanel As Panel
    ''' <summary>
    ''' These fields have no As clause, so each is typed Object and holds Nothing until assigned.
    ''' This only compiles with Option Strict Off. Member access, comparison and arithmetic on them
    ''' are resolved by late binding at run time, so a value of an unexpected type fails with a
    ''' run-time exception rather than a compile error.
    ''' </summary>
    Dim ultimahabitacion
    Dim seleccodcama
    Dim selecsupletoria
    Dim seleccuna
    Dim selecinvitado
    Dim seleccruz
    Dim selecsupcruz
    Dim seleccodhab
    Dim selecprecio
    Dim selecPAX
    Dim ElEstado
    ''' <summary>
    ''' As instance fields, these values persist for the lifetime of this form instance and are
    ''' shared by all of its methods. Whatever one method stores here stays visible to every later
    ''' call on the same form until it is overwritten.
    ''' </summary>
    Dim selecusoreducido
#End Region

End Class
