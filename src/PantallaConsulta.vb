Imports System.Data.SqlClient

''' <summary>
''' Common layout of the small screens that Principal docks from its menu (NuevoProducto,
''' Creafechas, ContrlMenus, ControlRegimen, ControlPrevision, CuadranteSalones, TotalesHospederia,
''' VerDisponibilidad): a grey top panel with the Desde/Hasta dates, one action button and the door,
''' and a grid below. Each screen sets its Name, caption and button image in its constructor and
''' hides what it does not use.
''' </summary>
Public Class PantallaConsulta

    ''' <summary>
    ''' Runs one statement with its parameters, given as name and value pairs, and returns its rows.
    ''' On failure it shows mensaje with the server's text and returns Nothing.
    ''' </summary>
    Friend Shared Function Consulta(textoSQL As String, mensaje As String, ParamArray parametros() As Object) As DataTable
        Dim conx As New SqlConnection(CadenaConexionPrivaviaH)
        Dim comando As New SqlCommand(textoSQL, conx)
        For k As Integer = 0 To parametros.Length - 2 Step 2
            comando.Parameters.AddWithValue(parametros(k), parametros(k + 1))
        Next
        Dim DT As New DataTable
        Try
            Dim adaptador As New SqlDataAdapter(comando)
            adaptador.Fill(DT)
        Catch ex As Exception
            MsgBox(mensaje & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' False, after saying so, when Hasta is before Desde.
    ''' </summary>
    Protected Function RangoValido() As Boolean
        If DateTimePickerhasta.Value.Date < DateTimePickerdesde.Value.Date Then
            MsgBox("La fecha hasta no puede ser anterior a la fecha desde", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' For the screens that pick a month or a year: one date shown with this format, no Hasta.
    ''' </summary>
    Protected Sub UnaSolaFecha(titulo As String, formato As String)
        LabelDesde.Text = titulo
        LabelHasta.Visible = False
        DateTimePickerhasta.Visible = False
        DateTimePickerdesde.Format = DateTimePickerFormat.Custom
        DateTimePickerdesde.CustomFormat = formato
    End Sub

    ''' <summary>
    ''' For the screens that edit two tables side by side and save them with Guardar: no dates.
    ''' </summary>
    Protected Sub DosTablas()
        PanelFechas.Visible = False
        DataGridViewdatos2.Visible = True
        PictureBoxaccion.BackgroundImage = My.Resources.BTNNEGROGuarda
        PictureBoxaccion.Left = 20
    End Sub

    ''' <summary>
    ''' Desde and Hasta as the dd/MM/yyyy text the program sends for dates.
    ''' </summary>
    Protected Function Desde() As String
        Return DateTimePickerdesde.Value.ToString("dd/MM/yyyy")
    End Function

    Protected Function Hasta() As String
        Return DateTimePickerhasta.Value.ToString("dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' Binds the rows to the grid and gives its first columns these headers, in order.
    ''' </summary>
    Protected Sub MuestraTabla(rejilla As DataGridView, DT As DataTable, ParamArray cabeceras() As String)
        rejilla.DataSource = DT
        For k As Integer = 0 To Math.Min(cabeceras.Length, rejilla.Columns.Count) - 1
            rejilla.Columns(k).HeaderText = cabeceras(k)
        Next
    End Sub

    ''' <summary>
    ''' Writes the rows added (insertar) or changed (actualizar) in a grid's table. Each column goes
    ''' as the parameter @ plus its name. A row written is marked unchanged, so a second Guardar after
    ''' a failure does not write it again. Stops at the first failure and returns False.
    ''' </summary>
    Protected Function GuardaFilas(DT As DataTable, insertar As String, actualizar As String) As Boolean
        For Each fila As DataRow In DT.Rows
            If fila.RowState = DataRowState.Added Or fila.RowState = DataRowState.Modified Then
                Dim parametros As New List(Of Object)
                For Each columna As DataColumn In DT.Columns
                    parametros.Add("@" & columna.ColumnName)
                    parametros.Add(fila(columna))
                Next
                If Consulta(If(fila.RowState = DataRowState.Added, insertar, actualizar), "No se han podido guardar los cambios",
                            parametros.ToArray()) Is Nothing Then Return False
                fila.AcceptChanges()
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' In the grids that can be edited, text that is not a number typed in a number column stays in
    ''' its cell, in edit, until it is corrected.
    ''' </summary>
    Private Sub Rejillas_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewdatos.DataError, DataGridViewdatos2.DataError
        MsgBox("Valor no valido", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' The door: removes this screen's tab button (its Name is the screen's Name) and closes it.
    ''' </summary>
    Private Sub PictureBoxsalir_Click(sender As Object, e As EventArgs) Handles PictureBoxsalir.Click
        Principal.FlowLayoutBotones.Controls.RemoveByKey(Name)
        Close()
    End Sub
End Class
