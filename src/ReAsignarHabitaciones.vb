' Holds the designer-managed part of a Windows Forms form. Each control sits in a Friend
' WithEvents field, so Handles clauses elsewhere in the partial class bind to it, and assigning a
' new control to one of these fields moves its handlers to that instance. Beside the controls it
' keeps a few plain fields that the rest of the class reads and writes: a SqlClient connection, a
' DataTable, a Panel reference and some untyped values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBoxh209 As CheckBox
    Friend WithEvents CheckBoxh230 As CheckBox
    Friend WithEvents CheckBoxh208 As CheckBox
    Friend WithEvents CheckBoxh236 As CheckBox
    Friend WithEvents CheckBoxh238 As CheckBox
    Friend WithEvents CheckBoxh240 As CheckBox
    Friend WithEvents CheckBoxh242 As CheckBox
    Friend WithEvents CheckBoxh244 As CheckBox
    Friend WithEvents CheckBoxh246 As CheckBox
    Friend WithEvents CheckBoxh248 As CheckBox
    Friend WithEvents CheckBoxh205 As CheckBox
    Friend WithEvents CheckBoxh250 As CheckBox
    Friend WithEvents CheckBoxh204 As CheckBox
    Friend WithEvents CheckBoxh213 As CheckBox
    Friend WithEvents CheckBoxh203 As CheckBox
    Friend WithEvents CheckBoxh215 As CheckBox
    Friend WithEvents CheckBoxh202 As CheckBox
    Friend WithEvents CheckBoxh217 As CheckBox
    Friend WithEvents CheckBoxh201 As CheckBox
    Friend WithEvents CheckBoxh219 As CheckBox
    Friend WithEvents CheckBoxh221 As CheckBox
    Friend WithEvents CheckBoxh249 As CheckBox
    Friend WithEvents CheckBoxh223 As CheckBox
    Friend WithEvents CheckBoxh247 As CheckBox
    Friend WithEvents CheckBoxh245 As CheckBox
    Friend WithEvents CheckBoxh227 As CheckBox
    Friend WithEvents CheckBoxh243 As CheckBox
    Friend WithEvents CheckBoxh231 As CheckBox
    Friend WithEvents CheckBoxh241 As CheckBox
    Friend WithEvents CheckBoxh235 As CheckBox
    Friend WithEvents CheckBoxh239 As CheckBox
    Friend WithEvents CheckBoxh237 As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label37 As Label
    Friend WithEvents PictureBoxrhmodfa As PictureBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents CheckBoxreCalef As CheckBox
    Friend WithEvents CheckBoxCuna As CheckBox
    Friend WithEvents TextBoxahcuna As TextBox
    Friend WithEvents CheckBoxUsoRed As CheckBox
    Friend WithEvents CheckBoxInvitacionrh As CheckBox
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBoxpreciocruz As TextBox
    Friend WithEvents CheckBoxvistcruz As CheckBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBoxprecamsup As TextBox
    Friend WithEvents TextBoxahsupcant As TextBox
    Friend WithEvents CheckBoxsupletoria As CheckBox
    Friend WithEvents TextBoxrhdto As TextBox
    Friend WithEvents TextBoxresPrecio2 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents CheckBoxh216 As CheckBox

    ''' <summary>
    ''' Declared without New, so it stays Nothing until another member of the class creates it. A
    ''' class-level Dim makes it Private.
    ''' </summary>
    Dim ConexionPrivaviaH As SqlClient.SqlConnection
    ''' <summary>
    ''' Has no As clause, so it compiles only with Option Strict Off and holds an Object, which
    ''' makes every use of it late-bound.
    ''' </summary>
    Dim cuantashabitaciones
    ''' <summary>
    ''' Starts as Nothing, so a table must be assigned before any code reads rows from it.
    ''' </summary>
    Dim dtLimpia As DataTable
    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can bind to this Panel and any events on it
    ''' need AddHandler.
    ''' </summary>
    Dim ElPanel As Panel
    ''' <summary>
    ''' Neither name has an As clause, so both are Object fields that start as Nothing.
    ''' </summary>
    Dim ultimahabitacion, quienInvita

End Class
