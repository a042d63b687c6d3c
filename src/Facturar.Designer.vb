<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Facturar
    Inherits System.Windows.Forms.Form

    Private NuevNumFac As Object = ""
    Private Simplificada As Object = "N"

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

    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents Panel3 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Labeltotfacf As Label
    Friend WithEvents Labelivafr As Label
    Friend WithEvents Labelsubfr As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxnumres As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents DataGridPendFact As DataGridView
    Friend WithEvents Panel6 As Panel
    Friend WithEvents PictureBoxañañ As PictureBox
    Friend WithEvents PictureBoxañel As PictureBox
    Friend WithEvents DataGridVParaFacturar As DataGridView
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents DataGridViewFacturado As DataGridView
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Labelfacdir As Label
    Friend WithEvents Labelfacprov As Label
    Friend WithEvents Labelfacdir2 As Label
    Friend WithEvents Labelfacnom As Label
    Friend WithEvents Labelfacnif As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents TextBoxgrpagtrans As TextBox
    Friend WithEvents TextBoxgrpagtraj As TextBox
    Friend WithEvents TextBoxgrpagefec As TextBox
    Friend WithEvents CheckBoxgrtrans As CheckBox
    Friend WithEvents CheckBoxgrsimplificada As CheckBox
    Friend WithEvents CheckBoxgrtarjeta As CheckBox
    Friend WithEvents CheckBoxgrefectivo As CheckBox
    Friend WithEvents PictureBoxcamdatfac As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxhabcd As TextBox
    Friend WithEvents CheckBoxfdet As CheckBox
    Friend WithEvents CheckBoxfres As CheckBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents FolderBrowserDialogfac As FolderBrowserDialog
    Friend WithEvents Labelivapd As Label
    Friend WithEvents Labelsubpd As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Labeltotp As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents PrintDocumentprefac As System.Drawing.Printing.PrintDocument
    Friend WithEvents TextBoxbizum As TextBox
    Friend WithEvents CheckBoxpagbizum As CheckBox
    Friend WithEvents DataGridVParaFacturar2 As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBoxseparar As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBoxfobserva As TextBox
    Friend WithEvents CheckBoxsepfech As CheckBox
    Friend WithEvents CheckBoxSalSinRes As CheckBox
    Friend WithEvents Label13 As Label
End Class
