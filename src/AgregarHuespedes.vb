Imports System.Data.SqlClient
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container in the Windows Forms designer pattern for non-control components whose lifetime
    ''' follows the form's.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every field from here on is Friend WithEvents: code in the same assembly can reach it, and
    ''' any handler declared with Handles on it is attached when the field is assigned and detached
    ''' when it is replaced or set to Nothing.
    ''' </summary>
    Friend WithEvents Label29 As Label
    Friend WithEvents Buttonleyenda3 As Button
    Friend WithEvents Label30 As Label
    Friend WithEvents Buttonleyenda2 As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Buttonleyenda1 As Button
    Friend WithEvents CheckBoxahvercomp As CheckBox
    Friend WithEvents Panel16 As Panel
    Friend WithEvents PictureBoxahdesag As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents ListBoxahgrupo2 As ListBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents DataGridViewghhuesp As DataGridView
    Friend WithEvents DataGridViewahhabconhuesp As DataGridView
    Friend WithEvents LabelPais As Label
    Friend WithEvents ComboBoxahpais As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents ComboBoxahsexo As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents MaskedTextBoxahnac As MaskedTextBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents CheckBoxqhyas As CheckBox
    Friend WithEvents Button2 As Button
    ''' <summary>
    ''' The two dialogs are components rather than child controls, so nothing appears on screen
    ''' until code calls ShowDialog on them.
    ''' </summary>
    Friend WithEvents FolderBrowserDialogasg As FolderBrowserDialog
    Friend WithEvents ProgressBarexcel As ProgressBar
    Friend WithEvents Labelporog As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents DataGridViewexcelres As DataGridView
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBoxIDESP As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents ComboBoxparent As ComboBox
    Friend WithEvents CheckBoxMenor As CheckBox
    Friend WithEvents ComboBoxahprov As ComboBox
    Friend WithEvents ComboBoxahmun As ComboBox
    Friend WithEvents Button4 As Button
    Friend WithEvents PictureBoxbtnelim As PictureBox
    ''' <summary>
    ''' Like the rest, this field only declares the control; it is Nothing until something creates
    ''' and assigns it, so using it before then throws NullReferenceException.
    ''' </summary>
    Friend WithEvents PictureBoxGUACLI As PictureBox


    ' Keep a copy of the full list


End Class
