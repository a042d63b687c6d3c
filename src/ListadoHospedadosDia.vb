' Lists, for a chosen date range, the guests who actually stayed at the hotel, and can export that
' list to a formatted Excel sheet. The refresh handler runs a parameterized SQL query whose result
' fills DataGridViewcligc. The Excel handler then reads only that grid, so it exports whatever the
' last refresh loaded. The close handler removes this form's tab button from Principal before
' disposing the form.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing
Imports System.IO.Ports
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Public Class ListadoHospedadosDia
    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click
        Dim conex As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim sql As String
        ' The query returns one row per guest, grouped by document and personal fields, and skips
        ' guests whose trimmed name is 'MENOR' or who have a company. Only nights with the key
        ' handed over ('S') on reservations in state 0 are counted. Because the WHERE clause
        ' filters dates before grouping, Desde and Hasta are clipped to the range: nights on days
        ' 3 to 10 with a range of days 5 to 7 give Desde day 5 and Hasta day 7.
        sql = "DECLARE @Desde date = @FechaDesde;
DECLARE @hasta date = @FechaHasta;
SELECT DISTINCT
    CASE USTIPODOC
        WHEN 2 THEN 'DNI'
        WHEN 4 THEN 'PAS'
        WHEN 3 THEN 'NIE'
    END AS TipoDoc,
    USDNI as DOC,
    USNOMBRE as Nombre,
    USAPELLIDO1 as Apellido1,
    USAPELLIDO2 as Apellido2,
    USTELEFONOMOVIL as Movil,
    USFECHANACIMIENTO As FechaNac,
    USPAIS as Pais,min(DRESFECHA) as Desde,max(DRESFECHA) as Hasta
FROM [SHERCOGESTIONHOTEL].[dbo].[RESERVAS] R
INNER JOIN DETALLEOCUPACION DO ON R.RESID = DO.DOIDRESERVA
INNER JOIN CLIENTES C          ON DO.DOIDCLIENTE = C.USID
INNER JOIN DETALLERESERVAS DR  ON DR.DRESIDRESERVA = R.RESID
WHERE
    RTRIM(USNOMBRE) <> 'MENOR'
    AND DR.DRESLLAVEENTREGADA = 'S'
    AND (USEMPRESA = '' OR USEMPRESA IS NULL)
    AND DR.DRESFECHA between @Desde and @hasta
    and r.RESESTADO = 0
    group by USDNI,
    USNOMBRE,
    USAPELLIDO1,
    USAPELLIDO2,
    USTELEFONOMOVIL,
    USFECHANACIMIENTO,
    USPAIS,USTIPODOC
ORDER BY USNOMBRE ,USAPELLIDO1 , USAPELLIDO2;"
        Dim comando As SqlCommand = New SqlCommand(sql, conex)
        ' .Date drops the time of day, so both range ends compare as whole days in the inclusive
        ' BETWEEN.
        comando.Parameters.Add("@FechaDesde", SqlDbType.Date).Value = DateTimePickeegc.Value.Date
        comando.Parameters.Add("@FechaHasta", SqlDbType.Date).Value = DateTimePickerDHasta.Value.Date
        Dim adap As New SqlDataAdapter(comando)
        Dim dt As New DataTable
        ' This is set before Fill runs, so the query gets 100 seconds instead of the 30-second
        ' default.
        comando.CommandTimeout = 100
        Try
            adap.Fill(dt)
        Catch ex As Exception
            ' On failure the grid and counter keep their previous contents.
            MsgBox("No se ha podido comprobar si quienes an dormido en esos dias" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conex.Close()
            Exit Sub
        End Try
        DataGridViewcligc.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewcligc.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewcligc.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViewcligc.DataSource = dt
        ' Shows the number of distinct guests found, converted implicitly to text.
        Labelfgcpend.Text = dt.Rows.Count
        conex.Close()
    End Sub
    Public Sub AddElementWithText(ByVal xmlDoc As XmlDocument, ByVal parent As XmlElement,
ByVal elementName As String, ByVal innerText As String)
        ' The element is created by xmlDoc, so the parent passed in must belong to that same
        ' document.
        Dim el As XmlElement = xmlDoc.CreateElement(elementName)
        el.InnerText = innerText
        parent.AppendChild(el)
    End Sub

    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ExcelApp1 As Excel.Application
        Dim ExcelLibros As Excel.Workbook
        Dim HojaExcel As Excel.Worksheet
        ExcelApp1 = New Excel.Application
        ExcelLibros = ExcelApp1.Workbooks.Add
        HojaExcel = ExcelLibros.Worksheets.Add()
        Dim t As Integer
        Dim cantColumnas As Integer = DataGridViewcligc.ColumnCount
        Dim cantFilas As Integer = DataGridViewcligc.RowCount
        Dim Columna As Integer = 1
        ' Headers go in sheet row 7, leaving rows 1 to 6 for the logo and title. Visible columns
        ' are packed to the left, so hidden grid columns leave no gaps.
        For t = 1 To cantColumnas
            If DataGridViewcligc.Columns(t - 1).Visible = True Then
                HojaExcel.Cells(7, Columna) = DataGridViewcligc.Columns(t - 1).HeaderText.ToString
                HojaExcel.Cells(7, Columna).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                HojaExcel.Cells(7, Columna).Font.Bold = True
                Columna += 1
            End If
        Next
        Dim Fila As Integer
        Fila = 1
        Dim f As Integer
        Dim c As Integer
        ' Grid row f goes to sheet row f + 8. Fila counts sheet columns here and restarts at 1 for
        ' each row, so it matches the header positions.
        For f = 0 To cantFilas - 1
            For c = 0 To cantColumnas - 1
                If DataGridViewcligc.Columns(c).Visible = True Then
                    HojaExcel.Cells(f + 8, Fila) = DataGridViewcligc.Rows(f).Cells(c).Value
                    Fila += 1
                End If
            Next
            Fila = 1
        Next
        HojaExcel.Rows(7).Font.Bold = 1
        HojaExcel.Rows(7).HorizontalAlignment = 3
        HojaExcel.Columns.AutoFit()
        ' Tamanio Imagen
        Dim cell = HojaExcel.Cells(1, 1)

        Dim cellWidth As Double = cell.Offset(0, 1).Left - cell.Left
        ' For cell A1, Left is 0. A 48-point-wide column gives 0 + 24 - 120 = -96, which the next
        ' line clamps to 1.
        Dim img_width As Single = cell.Left + cellWidth / 2 - 120

        If img_width < 1 Then img_width = 1
        Dim cellHeight As Double = cell.Offset(1, 0).Top - cell.Top
        Dim img_height As Single = cell.Top + cellHeight / 2 - 77.5

        If img_height < 1 Then img_height = 1
        ' Titulo
        Dim Titulo = HojaExcel.Cells(4, 4)
        Titulo.Font.Bold = True
        Titulo.Font.Size = 24
        Titulo.WrapText = False
        ' Mid keeps the first ten characters of each date's text, which drops the time when the
        ' culture's short date is ten characters long, such as dd/MM/yyyy.
        HojaExcel.Cells(4, 4).value = "Listado hospedados dia " & Mid(DateTimePickeegc.Value, 1, 10) & " al " & Mid(DateTimePickerDHasta.Value, 1, 10)


        ' Logo
        Dim logo_path As String = Path.Combine(Application.StartupPath, "logo.PNG")
        ' AddPicture needs a file path, so the embedded logo is written to the startup folder,
        ' replacing any earlier copy.
        My.Resources.Logo.Save(logo_path)
        ' The picture is placed 5 points from the top-left corner and sized 100 by 80 points.
        HojaExcel.Shapes.AddPicture(logo_path, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)
        ' Excel is left open and visible for the user to save the sheet. The references are then
        ' cleared without closing the workbook.
        ExcelApp1.Application.Visible = True
        HojaExcel = Nothing
        ExcelLibros = Nothing
        ExcelApp1 = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the SES.Hospedajes portal, where the police file is sent (EnvioListadoGC's button).
    ''' </summary>
    Protected Sub PictureBox4_Click(sender As Object, e As EventArgs)
        ' Process.Start hands the address to the shell, which opens it in the default browser.
        Process.Start("https://hospedajes.ses.mir.es/hospedajes-sede/#/comunicacion/inicio")
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ' The tab button is matched by its caption, the form's Text.
        For Each ctrls As Control In Principal.FlowLayoutBotones.Controls
            If ctrls.Text = Text Then
                ctrls.Dispose()
            End If
        Next
        ' The tab button is removed first, so Principal no longer shows a button for this disposed
        ' form.
        Me.Dispose()
        Me.Close()
    End Sub

End Class
