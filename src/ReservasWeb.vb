Imports Newtonsoft.Json
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Printing
Imports System.Web
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography.Pkcs
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Web.UI
Imports System.Drawing.Printing.PrinterSettings


Public Class ReservasWeb

    Private connectionString As String = "TuConnectionString"
    Private Conexion As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
    Private BotConfirma As New DataGridViewImageColumn
    Dim contaCOM2 = 0

    Private Sub ReservasWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BotConfirma.Name = "BConfirmar"
        BotConfirma.HeaderText = "C" ' Encabezado de la columna
        BotConfirma.Image = My.Resources.mas1 ' Imagen del botón (por ejemplo, un símbolo de más)

        Me.LoadDataIntoDataGridView()
    End Sub

    ''' <summary>
    ''' Fills the grid with the day's bookings, then replaces each RESID cell with that booking's
    ''' rooms, one per line.
    ''' </summary>
    Private Sub LoadDataIntoDataGridView()
        ' Inserta la nueva columna en la posición deseada

        Using connection As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            connection.Open()

            ' Consulta principal para reservas
            Dim queryRservas As String = "SELECT [RESID]
      ,[RESFECHAINI]
      ,[RESFECHAFIN]
      ,[RESHORAINI]
      ,[RESHORASAL]
      ,[RESEMPLEADO]
      ,[RESFECHARESERVA]
      ,[RESIDCLIENTE]
      ,[RESIDFORMAPAGO]
      ,[RESFECHAPAGO]
      ,[RESTOTALPAGADOEF]
      ,[RESPAX]
      ,[RESOBSERVACION]
      ,[RESPAGADO]
      ,[RESGRUPO]
      ,[RESIDTIPOCOMIDA]
      ,[RESPICNIC]
      ,[RESPRECIOCERRADO]
      ,[RESCONPRECERRADO]
      ,[RESESGRUPO]
      ,[RESPRECIOGRUPO]
      ,[RESCONPRECIOGRUPO]
      ,[RESFACSERIE]
      ,[RESFACNUM]
      ,[RESTOTALPAGADOTRJ]
      ,[RESTOTALPAGADOTRANS]
      ,[RESEMPLEADOPAGO]
      ,[RESFACTSIMPLIFICADA]
      ,[RESFECHAFIN2]
      ,[RESMENORES]
      ,[RESSINFACTURA]
      ,[RESCONTADOR]
      ,[RESCONTADOR2]
      ,[RESPROCEDENCIA]
      ,[RESCAUSASINFACTURA]
      ,NULL AS [RESTARJETA]
      ,NULL AS [RESCADUCUDAD]
      ,NULL AS [RESCVC]
      ,[RESFECHACORREO]
      ,[RESESTADO]
      ,[RESFECHHACANCEL]
      ,[RESUSUARIOCANCEL]
      ,[RESOBSCANCEL]
      ,[RESCHECKOUT]
      ,[RESWEB]
      ,[RESRESERVADOWEB]
  FROM [SHERCOGESTIONHOTEL].[dbo].[RESERVAS] where [RESFECHAINI] = @fecha"
            Using dataAdapter As New SqlDataAdapter(queryRservas, connection)
                dataAdapter.SelectCommand.Parameters.AddWithValue("@fecha", Date.Today)
                Dim dataSet As New DataSet()
                ' RESID is taken as text: each cell is replaced below by the booking's rooms, one per line.
                dataSet.Tables.Add("RESERVAS").Columns.Add("RESID", GetType(String))
                dataAdapter.Fill(dataSet, "RESERVAS")
                DataGridView1.DataSource = dataSet.Tables("RESERVAS")
            End Using
            ' The same column object cannot be inserted twice, so this flag keeps a reload from
            ' adding it again.
            If contaCOM2 = 0 Then
                ' Inserted after DataSource is set, so it lands before the generated columns.
                DataGridView1.Columns.Insert(0, BotConfirma)
                contaCOM2 = 1
            End If

            ' Consulta para detalles de reserva
            Dim queryDeDetalle As String = "SELECT  [DRESID]
      ,[DRESIDHABITACION]
      ,[DRESPRECIO]
      ,[DRESDESCUENTO]
      ,[DRESFECHA]
      ,[DRESHORAINI]
      ,[DRESHORAFIN]
      ,[DRESIDHUESPED]
      ,[DRESIDRESERVA]
      ,[DRESFECHAINI]
      ,[DRESFECHAFIN]
      ,[DRESHABITACION]
      ,[DRESSUPLETORIA]
      ,[DRESCUNA]
      ,[DRESCALENTADOR]
      ,[DRESSUPCAMBHAB]
      ,[DRESDIASSUP]
      ,[DRESFECHAFIN2]
      ,[DRESLLAVEENTREGADA]
      ,[DRESFECHALLAVE]
      ,[DRESPAGADO]
      ,[DRESINVITADO]
      ,[DRESQUIENINVITA]
      ,[DRESPAXREAL]
      ,[DRESSUPCRUZ]
      ,[DRESFACTURADA]
      ,[DRESNUMFACT]
      ,[DRESTIPOHAB]
      ,[DRESTIPOCAMA]
      ,[DRESPREFACTURADA]
  FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS] where DRESFECHAINI = @fecha "
            ' All detail rows for the day are loaded at once and matched in memory, so each
            ' booking scans the whole detail table.
            Using dataAdapterDeDetalle As New SqlDataAdapter(queryDeDetalle, connection)
                dataAdapterDeDetalle.SelectCommand.Parameters.AddWithValue("@fecha", Date.Today)
                Dim dataSetDetalles As New DataSet()
                dataAdapterDeDetalle.Fill(dataSetDetalles, "DETALLERESERVAS")

                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' The grid's empty row for a new entry has no booking behind it.
                    If row.IsNewRow Then Continue For
                    ' The id has to be read here, before the cell is overwritten with the room
                    ' list.
                    Dim productoID As Integer = CInt(row.Cells("RESID").Value)

                    ' Obtén los detalles para la reserva actual y concaténalos
                    Dim detallesConcatenados As String = GetDetalles(dataSetDetalles, productoID)

                    ' Asigna los detalles directamente a la celda "RESID"
                    row.Cells("RESID").Value = detallesConcatenados
                Next
            End Using

        End Using
    End Sub
    ''' <summary>
    ''' Room ids of a booking joined by newlines, e.g. rooms 101 and 102 give "101" and "102" on two
    ''' lines; no match gives an empty string.
    ''' </summary>
    Private Function GetDetalles(dataSetDetalles As DataSet, productoID As Integer) As String
        ' Crear una cadena para almacenar los detalles concatenados
        Dim detallesConcatenados As New List(Of String)()

        ' Iterar a través de la tabla DETALLERESERVAS y buscar detalles para el producto actual
        For Each detalleRow As DataRow In dataSetDetalles.Tables("DETALLERESERVAS").Rows
            ' A null DRESIDRESERVA makes CInt throw and stops the whole load.
            If CInt(detalleRow("DRESIDRESERVA")) = productoID Then
                ' Puedes ajustar esta línea para seleccionar los datos que desees de DETALLERESERVAS
                detallesConcatenados.Add(detalleRow("DRESIDHABITACION").ToString())
            End If
        Next

        ' Devolver la cadena concatenada de detalles
        Return String.Join(Environment.NewLine, detallesConcatenados)
    End Function

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Header clicks arrive with index -1 and are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim clickedCell As DataGridViewCell = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' Only image cells toggle the height; clicks on other cells do nothing.
            If TypeOf clickedCell Is DataGridViewImageCell Then
                ' Cambia el tamaño de la fila al hacer clic en el botón
                If DataGridView1.Rows(e.RowIndex).Height > DataGridView1.RowTemplate.Height Then
                    DataGridView1.Rows(e.RowIndex).Height = DataGridView1.RowTemplate.Height ' Restablece el tamaño predeterminado
                Else

                    ' Four lines tall so the room list fits, e.g. a template height of 22 gives
                    ' 88.
                    DataGridView1.Rows(e.RowIndex).Height = DataGridView1.RowTemplate.Height * 4 ' Aumenta el tamaño de la fila
                End If
            End If
        End If
    End Sub

End Class
