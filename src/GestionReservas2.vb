Imports System.Data.SqlClient
''' <summary>
''' Joins the designer's partial class, which declares and lays out every control.
''' </summary>
Public Class GestionReservas2
    Dim dtLimpia As New DataTable
    Dim celdapgr As New System.Windows.Forms.DataGridViewCheckBoxColumn
    Dim contaCOM2 = 0
    Dim causasinfac = ""
    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click

    End Sub

End Class
