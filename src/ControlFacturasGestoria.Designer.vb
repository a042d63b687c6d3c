<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label9 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBoxAsigTra As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxNomBuscf As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxrtcontrolgr As ComboBox
    Friend WithEvents ComboBoxrtcontrolgrs As ComboBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxbusnfac As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBoxnumres As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CheckBoxgrsimpcf As CheckBox
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents MaskedTextBoxinibuscf As MaskedTextBox
    Friend WithEvents MaskedTextBoxfinbuscf As MaskedTextBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBoxgenfacref As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents DataGridViconfac As DataGridView
    Friend WithEvents DataGridViewdetfac As DataGridView
End Class
