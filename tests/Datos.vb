Imports System.Data.SqlClient

''' <summary>Reads and writes the test database (the SQL Server stand-in) through the program's own connection string.</summary>
Public Module Datos
    Public Function Tabla(sql As String, ParamArray valores() As Object) As DataTable
        Using conexion As New SqlConnection(CadenaConexionPrivaviaH)
            Dim comando As New SqlCommand(sql, conexion)
            For i = 0 To valores.Length - 1
                comando.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim resultado As New DataTable
            Call New SqlDataAdapter(comando).Fill(resultado)
            Return resultado
        End Using
    End Function

    Public Function Valor(sql As String, ParamArray valores() As Object) As Object
        Dim resultado = Tabla(sql, valores)
        Return If(resultado.Rows.Count = 0, Nothing, resultado.Rows(0)(0))
    End Function

    ''' <summary>Closes every form the program left open.</summary>
    Public Sub CerrarTodo()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub
End Module
