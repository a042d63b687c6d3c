' Runs a form where staff add, list, delete and print the dishes of a day's menu, stored in the
' MENUS table of a SQL Server database. Each handler opens its own connection, runs parameterised
' commands through SqlDataAdapter.Fill, and rebinds DataGridViewMENUS with the same eight-column
' query. Adding or deleting a dish also writes a row to the trazas table. Printing loads the
' chosen menu type for a date and copies its price, text and date into shared LasVariables fields.
' The nested page-event class reads those fields while PictureBox5_Click builds the PDF, so they
' must be set before the document is opened.
Imports System.Data.SqlClient
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Data.OleDb
Imports System.IO


Public Class AñadirMenus

    ''' <summary>
    ''' iTextSharp page-event helper that draws the fixed decoration of each menu page: title, date,
    ''' phone lines, footer text and four resource images. Its content comes from LasVariables
    ''' fields, which PictureBox5_Click sets before opening the document.
    ''' </summary>
    Public Class CClassPDFPagertmenu
        Inherits PdfPageEventHelper

        ''' <summary>
        ''' Runs each time iTextSharp starts a page. Text goes onto the writer's direct content at
        ''' absolute coordinates, in points from the bottom-left corner. On A4 (595 x 842) a y of
        ''' 780 is near the top and a y of 29 is near the bottom. Images are then added to the
        ''' document at fixed positions.
        ''' </summary>
        Public Overloads Overrides Sub OnStartPage(writer As PdfWriter, document As Document)

            Dim IMG As Image
            Dim cb As PdfContentByte
            Dim CFLetra As New BaseColor(0, 74, 75)
            Dim foot As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, CFLetra)
            Dim foot1 As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, BaseColor.BLUE)

            Dim cba2 As PdfContentByte
            ' Text drawing on direct content must sit between BeginText and EndText, and every
            ' ShowTextAligned call needs a font set first. For that reason SetFontAndSize comes
            ' before each group of lines.
            cba2 = writer.DirectContent
            cba2.BeginText()
            ' The print handler assigns fechaimpMENU before doc.Open, so every page header shows
            ' the printed date rather than today's date. ToLongDateString formats it with the
            ' current culture.
            Dim FECHAFA As Date = LasVariables.fechaimpMENU
            Dim FECHAFAA As String = FECHAFA.ToLongDateString

            ' Only the BaseFont of the factory font is used here, so the size passed to GetFont is
            ' ignored and the second argument sets the real size. For example, 34 points for the
            ' menu title taken from LasVariables.tEXTOMENU.
            cba2.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.BOLD).BaseFont, 34)
            cba2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.tEXTOMENU, 170, 780, 0)


            cba2.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK).BaseFont, 12)
            cba2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¿Has hecho tu reserva?", 23, 734, 0)

            cba2.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.BOLD).BaseFont, 14)
            cba2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "900 000 001", 48, 715, 0)
            cba2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "600 000 002", 48, 700, 0)
            cba2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, FECHAFAA, 210, 755, 0)
            ' Blanks these shared LasVariables fields on every page start. Anything else that
            ' reads them afterwards sees empty strings.
            LasVariables.NomcliPDF = ""
            LasVariables.DNIPDF = ""
            LasVariables.direccionPDF = ""
            LasVariables.LocPDF = ""
            cba2.EndText()
            ' Gets the same direct-content layer again for the footer block: the note, the VAT
            ' line and the business line near the page bottom.
            cb = writer.DirectContent
            cb.BeginText()
            cb.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.ITALIC, CFLetra).BaseFont, 16)
            cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "(No se dan medios menús)", 220, 60, 0)
            cb.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.ITALIC, CFLetra).BaseFont, 12)
            cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "En estos precios está incluido el IVA", 220, 45, 0)
            cb.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.ITALIC, CFLetra).BaseFont, 7)
            cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Alojamiento Ejemplo CIF B00000000 - Calle Ejemplo S/n - 00000 Villa Ejemplo (Provincia)", 140, 29, 0)

            cb.SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            cb.SetColorFill(BaseColor.BLACK)
            cb.EndText()
            ' By now the print handler has already built the output path from PDFPorrah, so
            ' clearing it here does not change the file being written.
            LasVariables.PDFPorrah = ""

            ' Background image placed with its lower-left corner at (24, 200) and scaled to 200
            ' percent. The resource is handed to ImagenEnBytes with the PNG format before
            ' iTextSharp wraps it.
            IMG = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.MENUFONDO3, System.Drawing.Imaging.ImageFormat.Png))
            IMG.SetAbsolutePosition(24, 200)
            IMG.ScalePercent(200)
            document.Add(IMG)

            ' The logo goes in the top-left corner at 15 percent. The two small icons below are
            ' placed at y 715 and 698, next to the phone lines drawn at y 715 and 700.
            IMG = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.Logo, System.Drawing.Imaging.ImageFormat.Png))
            IMG.SetAbsolutePosition(20, 750)
            IMG.ScalePercent(15)
            document.Add(IMG)

            IMG = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.fijo, System.Drawing.Imaging.ImageFormat.Png))
            IMG.SetAbsolutePosition(35, 715)
            IMG.ScalePercent(5)
            document.Add(IMG)

            IMG = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.movil, System.Drawing.Imaging.ImageFormat.Png))
            IMG.SetAbsolutePosition(35, 698)
            IMG.ScalePercent(5)
            document.Add(IMG)

        End Sub

    End Class
    ''' <summary>
    ''' Fills the four combo boxes and loads the grid for the add-date picker, all on one
    ''' connection. Each query that fails shows its error and stops, so the controls after it stay
    ''' unbound.
    ''' </summary>
    Private Sub AñadirMenus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        ' Open throws rather than returning when the server cannot be reached. This state check
        ' only handles a connection that opened without reaching the Open state.
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Consulta39 As String
        Consulta39 = "SELECT  [MEUID],[MEUNOMBRE],[MEUPRECIO] FROM [TPVHOSPEDERIA].[dbo].[TIPOSMENU] order by [MEUNOMBRE]"
        Dim comando39 As New SqlCommand(Consulta39, cn)
        Dim Da39 As New SqlDataAdapter(comando39)
        Dim Dt39 As New DataTable
        comando39.CommandTimeout = 100
        Try
            Da39.Fill(Dt39)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los tipos de menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        ' Clearing DataSource first lets Items.Clear run. Items cannot be changed while a data
        ' source is bound.
        Me.ComboBoxtmenu.DataSource = Nothing
        Me.ComboBoxtmenu.Items.Clear()
        With Me.ComboBoxtmenu
            .DataSource = Dt39
            .DisplayMember = "MEUNOMBRE"
            .ValueMember = "MEUID"
            ' Preselects the row whose MEUID is 7, if one exists. The same default is set again
            ' after a dish is added.
            .SelectedValue = "7"
        End With
        Dim Consulta391 As String
        ' The print combo and the combo for the menu an infant dish belongs to leave out MEUID 3.
        ' The code pairs that ID with the "Infantil" type, and infant dishes are only ever
        ' attached to another menu.
        Consulta391 = "SELECT  [MEUID],[MEUNOMBRE],[MEUPRECIO] FROM [TPVHOSPEDERIA].[dbo].[TIPOSMENU] where MEUID <> 3 order by [MEUNOMBRE]"
        Dim comando391 As New SqlCommand(Consulta391, cn)
        Dim Da391 As New SqlDataAdapter(comando391)
        Dim Dt391 As New DataTable
        comando391.CommandTimeout = 100
        Try
            Da391.Fill(Dt391)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los tipos de menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        Me.ComboBoxtpomenuimp.DataSource = Nothing
        Me.ComboBoxtpomenuimp.Items.Clear()
        With Me.ComboBoxtpomenuimp
            .DataSource = Dt391
            .DisplayMember = "MEUNOMBRE"
            .ValueMember = "MEUID"
            .SelectedValue = "7"
        End With

        Dim Consulta392 As String
        Consulta392 = "SELECT  [MEUID],[MEUNOMBRE],[MEUPRECIO] FROM [TPVHOSPEDERIA].[dbo].[TIPOSMENU] where MEUID <> 3 order by [MEUNOMBRE]"
        Dim comando392 As New SqlCommand(Consulta392, cn)
        Dim Da392 As New SqlDataAdapter(comando392)
        Dim Dt392 As New DataTable
        comando392.CommandTimeout = 100
        Try
            Da392.Fill(Dt392)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los tipos de menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        Me.ComboBoxmenuinf.DataSource = Nothing
        Me.ComboBoxmenuinf.Items.Clear()
        With Me.ComboBoxmenuinf
            .DataSource = Dt392
            .DisplayMember = "MEUNOMBRE"
            .ValueMember = "MEUID"
            .SelectedValue = "7"
        End With



        ' Categories fill ComboBoxcatpla, and ComboBoxcatpla.SelectedValue is stored as
        ' MUCATEGORIA when a dish is inserted.
        Dim Consulta393 As String
        Consulta393 = "SELECT  [CMID],[CMNOMBRE] FROM [TPVHOSPEDERIA].[dbo].[CATEGORIAMENU] order by [CMNOMBRE]"
        Dim comando393 As New SqlCommand(Consulta393, cn)
        Dim Da393 As New SqlDataAdapter(comando393)
        Dim Dt393 As New DataTable
        comando393.CommandTimeout = 100
        Try
            Da393.Fill(Dt393)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los tipos de menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        Me.ComboBoxcatpla.DataSource = Nothing
        Me.ComboBoxcatpla.Items.Clear()
        With Me.ComboBoxcatpla
            .DataSource = Dt393
            .DisplayMember = "CMNOMBRE"
            .ValueMember = "CMID"
            .SelectedValue = "7"
        End With

        Dim consulta40 As String
        ' Grid query repeated in four handlers. The eighth, unnamed column is a correlated
        ' subquery that returns, for the same MUID, the name of the type referenced by
        ' MUIDINFANTIL, shown as "Asociado". Column indexes used below follow this SELECT order.
        consulta40 = "SELECT MUID,MUFECHA,MEUNOMBRE,CMNOMBRE,MUNOMBRE,MUEMPLEADO,MUACCION
        ,(select distinct MEUNOMBRE from TPVHOSPEDERIA.dbo.MENUS inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUIDINFANTIL = MEUID WHERE me.muid = muid)
        FROM TPVHOSPEDERIA.dbo.MENUS me
        inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUTIPOMENU = MEUID
        inner join TPVHOSPEDERIA.dbo.CATEGORIAMENU on MUCATEGORIA = CMID
        WHERE MUFECHA = @fecha
        ORDER BY MUNOMBRE"
        Dim comando40 As New SqlCommand(consulta40, cn)
        ' Mid turns the picker's Date into text with the current culture and keeps the first 10
        ' characters, which drops any time part. For example, "05/03/2024 14:30:07" becomes
        ' "05/03/2024", and the server converts that to compare with MUFECHA.
        comando40.Parameters.AddWithValue("@fecha", Mid(DateTimePickerañfech.Value, 1, 10))
        Dim da40 As New SqlDataAdapter(comando40)
        Dim dt40 As New DataTable
        comando40.CommandTimeout = 100
        Try
            da40.Fill(dt40)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los platos del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Binding replaces the previous table. The header texts and widths must be set again after
        ' every rebind, because columns are regenerated from the new DataTable.
        Me.DataGridViewMENUS.DataSource = dt40
        Me.DataGridViewMENUS.Columns(0).Visible = False
        Me.DataGridViewMENUS.Columns(1).HeaderText = "Fecha"
        Me.DataGridViewMENUS.Columns(1).Width = 80
        Me.DataGridViewMENUS.Columns(2).HeaderText = "Tipo menú"
        Me.DataGridViewMENUS.Columns(2).Width = 100
        Me.DataGridViewMENUS.Columns(3).HeaderText = "Categoría"
        Me.DataGridViewMENUS.Columns(3).Width = 100
        Me.DataGridViewMENUS.Columns(4).HeaderText = "Nombre"
        Me.DataGridViewMENUS.Columns(4).Width = 200
        Me.DataGridViewMENUS.Columns(5).HeaderText = "Usuario"
        Me.DataGridViewMENUS.Columns(5).Width = 120
        Me.DataGridViewMENUS.Columns(6).HeaderText = "Fecha acción"
        Me.DataGridViewMENUS.Columns(6).Width = 100
        Me.DataGridViewMENUS.Columns(7).HeaderText = "Asociado"
        Me.DataGridViewMENUS.Columns(7).Width = 100

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds one dish for the add-date picker's date. It checks the input, inserts the MENUS row,
    ''' writes a trace row, reloads the grid and resets the entry controls. Quantity must not be
    ''' blank or "0", and the dish name needs at least four characters after trimming. Both combos
    ''' must show text.
    ''' </summary>
    Private Sub PictureBoxNRBOTHABITA_Click(sender As Object, e As EventArgs) Handles PictureBoxNRBOTHABITA.Click

        '10/04/2023 para preparar menu

        If TextBoxcantpla.Text.Trim = "" Or TextBoxcantpla.Text.Trim = "0" Then
            MsgBox("No se ha metido la cantidad de raciones para hoy disponibles. Operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' A name of length below 4 already covers the empty case, so "Sopa" passes and "Té" is
        ' rejected.
        If TextBoxmeNOM.Text.Trim = "" Or Len(TextBoxmeNOM.Text.Trim) < 4 Then
            MsgBox("No se ha metido el plato. Operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If ComboBoxtmenu.Text = "" Then
            MsgBox("No se ha metido el tipo de menu. Operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If ComboBoxcatpla.Text = "" Then
            MsgBox("No se ha metido la categoria del plato. Operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' SelectedValue comes back as Object. The comparison with 3 below uses late binding, so a
        ' stored value of 3 matches whatever its numeric type.
        Dim IDcatplais = ComboBoxcatpla.SelectedValue
        Dim IDtmenus = ComboBoxtmenu.SelectedValue
        ' Only an infant dish (type 3) must name the menu it is attached to. For other types the
        ' infant combo's value is still read and stored.
        If IDtmenus = 3 Then
            Select Case ComboBoxmenuinf.Text
                Case ""
                    MsgBox("No se ha metido el tipo de menu al que va el infantil. Operación cancelada", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
            End Select
        End If

        ' Read whether or not the infant panel is visible, so MUIDINFANTIL always receives
        ' ComboBoxmenuinf's current value.
        Dim IDinfmenu = ComboBoxmenuinf.SelectedValue
        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim ESRESERVA As Integer = 0
        If CheckBoxReserva.Checked = True Then ESRESERVA = 1
        Dim Consulta44 As String
        ' MUACCION receives the current date-time as text and MUDISPONIBLES the digits typed in
        ' the quantity box. Each value goes in as a parameter, and the server converts the strings
        ' to the column types.
        Consulta44 = "insert into TPVHOSPEDERIA.dbo.MENUS (MUFECHA,MUTIPOMENU,MUCATEGORIA,MUNOMBRE,MUEMPLEADO,MUACCION,MUIDINFANTIL,MUDISPONIBLES) 
        values (@fecha,@tipo,@categoria,@nombre,
        @empleado,@accion,@infantil,@disponibles)"
        Dim comando44 As New SqlCommand(Consulta44, cn)
        comando44.Parameters.AddWithValue("@fecha", Mid(DateTimePickerañfech.Value, 1, 10))
        ' IDs are sent as strings via Convert.ToString. If a combo has no selection,
        ' Convert.ToString(Nothing) gives an empty string, not DBNull.
        comando44.Parameters.AddWithValue("@tipo", Convert.ToString(IDtmenus))
        comando44.Parameters.AddWithValue("@categoria", Convert.ToString(IDcatplais))
        comando44.Parameters.AddWithValue("@nombre", TextBoxmeNOM.Text.Trim)
        comando44.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        comando44.Parameters.AddWithValue("@accion", CStr(Now))
        comando44.Parameters.AddWithValue("@infantil", Convert.ToString(IDinfmenu))
        comando44.Parameters.AddWithValue("@disponibles", TextBoxcantpla.Text.Trim)
        Dim da44 As New SqlDataAdapter(comando44)
        Dim dt44 As New DataTable
        comando44.CommandTimeout = 100
        Try
            ' Fill runs the INSERT through the adapter. With no result set the DataTable stays
            ' empty, and a database error lands in the Catch.
            da44.Fill(dt44)
        Catch ex As Exception
            MsgBox("No se ha podido añadir el plato" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Captured for the trace message before the controls are reset at the end of the handler.
        Dim TiPOMENU As String = ComboBoxtmenu.Text
        Dim Consulta45 As String
        ' Trace row with TZRESERVA 0 and TZDONDE 1. The observation records the dish, the menu
        ' type name and the 10-character date, for example "Añadido el plato Sopa del menú X del
        ' 05/03/2024".
        Consulta45 = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
            values (@fecha,@empleado,0,29,@observacion,1)"
        Dim comando45 As New SqlCommand(Consulta45, cn)
        comando45.Parameters.AddWithValue("@fecha", CStr(Now))
        comando45.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
        comando45.Parameters.AddWithValue("@observacion", "Añadido el plato " & TextBoxmeNOM.Text.Trim & " del menú " & TiPOMENU & " del " & Mid(DateTimePickerañfech.Value, 1, 10))
        Dim da45 As New SqlDataAdapter(comando45)
        Dim dt45 As New DataTable
        comando45.CommandTimeout = 100
        Try
            da45.Fill(dt45)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Reloads the grid for the same date so the new dish shows at once, sorted by name with
        ' the others.
        Dim consulta40 As String
        consulta40 = "SELECT MUID,MUFECHA,MEUNOMBRE,CMNOMBRE,MUNOMBRE,MUEMPLEADO,MUACCION
        ,(select distinct MEUNOMBRE from TPVHOSPEDERIA.dbo.MENUS inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUIDINFANTIL = MEUID WHERE me.muid = muid)
        FROM TPVHOSPEDERIA.dbo.MENUS me
        inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUTIPOMENU = MEUID
        inner join TPVHOSPEDERIA.dbo.CATEGORIAMENU on MUCATEGORIA = CMID
        WHERE MUFECHA = @fecha
        ORDER BY MUNOMBRE"
        Dim comando40 As New SqlCommand(consulta40, cn)
        comando40.Parameters.AddWithValue("@fecha", Mid(DateTimePickerañfech.Value, 1, 10))
        Dim da40 As New SqlDataAdapter(comando40)
        Dim dt40 As New DataTable
        comando40.CommandTimeout = 100
        Try
            da40.Fill(dt40)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los platos del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.DataGridViewMENUS.DataSource = dt40
        Me.DataGridViewMENUS.Columns(0).Visible = False
        Me.DataGridViewMENUS.Columns(1).HeaderText = "Fecha"
        Me.DataGridViewMENUS.Columns(1).Width = 80
        Me.DataGridViewMENUS.Columns(2).HeaderText = "Tipo menú"
        Me.DataGridViewMENUS.Columns(2).Width = 100
        Me.DataGridViewMENUS.Columns(3).HeaderText = "Categoría"
        Me.DataGridViewMENUS.Columns(3).Width = 100
        Me.DataGridViewMENUS.Columns(4).HeaderText = "Nombre"
        Me.DataGridViewMENUS.Columns(4).Width = 200
        Me.DataGridViewMENUS.Columns(5).HeaderText = "Usuario"
        Me.DataGridViewMENUS.Columns(5).Width = 120
        Me.DataGridViewMENUS.Columns(6).HeaderText = "Fecha acción"
        Me.DataGridViewMENUS.Columns(6).Width = 100
        Me.DataGridViewMENUS.Columns(7).HeaderText = "Asociado"
        Me.DataGridViewMENUS.Columns(7).Width = 100


        ' Resets the entry fields for the next dish. The panel is hidden here because the type
        ' combo handler only changes it when "Infantil" is selected.
        CheckBoxReserva.Checked = False
        TextBoxmeNOM.Text = ""
        Me.ComboBoxcatpla.SelectedValue = "7"
        Me.ComboBoxtmenu.SelectedValue = "7"
        Me.ComboBoxmenuinf.SelectedValue = "7"
        Panelinf.Visible = False
        cn.Close()

    End Sub

    ''' <summary>
    ''' Search button. Shows the dishes for the date in DateTimePickerbusme, using the same query
    ''' and column layout as the other grid loads.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click

        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim consulta40 As String
        consulta40 = "SELECT MUID,MUFECHA,MEUNOMBRE,CMNOMBRE,MUNOMBRE,MUEMPLEADO,MUACCION
        ,(select distinct MEUNOMBRE from TPVHOSPEDERIA.dbo.MENUS inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUIDINFANTIL = MEUID WHERE me.muid = muid)
        FROM TPVHOSPEDERIA.dbo.MENUS me
        inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUTIPOMENU = MEUID
        inner join TPVHOSPEDERIA.dbo.CATEGORIAMENU on MUCATEGORIA = CMID
        WHERE MUFECHA = @fecha
        ORDER BY MUNOMBRE"
        Dim comando40 As New SqlCommand(consulta40, cn)
        comando40.Parameters.AddWithValue("@fecha", Mid(DateTimePickerbusme.Value, 1, 10))
        Dim da40 As New SqlDataAdapter(comando40)
        Dim dt40 As New DataTable
        comando40.CommandTimeout = 100
        Try
            da40.Fill(dt40)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los platos del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.DataGridViewMENUS.DataSource = dt40
        Me.DataGridViewMENUS.Columns(0).Visible = False
        Me.DataGridViewMENUS.Columns(1).HeaderText = "Fecha"
        Me.DataGridViewMENUS.Columns(1).Width = 80
        Me.DataGridViewMENUS.Columns(2).HeaderText = "Tipo menú"
        Me.DataGridViewMENUS.Columns(2).Width = 100
        Me.DataGridViewMENUS.Columns(3).HeaderText = "Categoría"
        Me.DataGridViewMENUS.Columns(3).Width = 100
        Me.DataGridViewMENUS.Columns(4).HeaderText = "Nombre"
        Me.DataGridViewMENUS.Columns(4).Width = 200
        Me.DataGridViewMENUS.Columns(5).HeaderText = "Usuario"
        Me.DataGridViewMENUS.Columns(5).Width = 120
        Me.DataGridViewMENUS.Columns(6).HeaderText = "Fecha acción"
        Me.DataGridViewMENUS.Columns(6).Width = 100
        Me.DataGridViewMENUS.Columns(7).HeaderText = "Asociado"
        Me.DataGridViewMENUS.Columns(7).Width = 100
        cn.Close()

    End Sub

    ''' <summary>
    ''' Deletes every selected grid row from MENUS by its hidden MUID, writing one trace row per
    ''' dish. It then reloads the grid for the add-date picker's date.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim conta As Integer = 0
        Dim CONTAREXIS As Integer = 0

        ' Counts the selection only to reject an empty one before any connection is opened.
        For Each row As DataGridViewRow In Me.DataGridViewMENUS.SelectedRows
            CONTAREXIS += 1
        Next
        If CONTAREXIS = 0 Then
            MsgBox("No se ha seleccionado nungun plato para eliminar", vbOKOnly)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        For Each row As DataGridViewRow In Me.DataGridViewMENUS.SelectedRows
            ' Cells are read by column name, and these names come from the bound DataTable.
            ' Renaming the SELECT columns would break the MUID, MUNOMBRE, MEUNOMBRE and MUFECHA
            ' lookups here.
            conta = CInt(row.Cells("MUID").Value)
            Dim Consulta403 As String
            Consulta403 = "delete FROM TPVHOSPEDERIA.dbo.MENUS WHERE MUID = @muid"
            Dim comando403 As New SqlCommand(Consulta403, cn)
            comando403.Parameters.AddWithValue("@muid", conta)
            Dim da403 As New SqlDataAdapter(comando403)
            Dim dt403 As New DataTable
            comando403.CommandTimeout = 100
            Try
                ' Each delete and its trace run as separate commands with no transaction. If a
                ' later row fails, rows already deleted stay deleted and the loop stops.
                da403.Fill(dt403)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar el plato del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                cn.Close()
                Exit Sub
            End Try

            ' The trace text is built from the grid values of the row just deleted, which are
            ' still held by the DataGridViewRow after the database delete.
            Dim Consulta36 As String
            Consulta36 = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
            values (@fecha,@empleado,0,30,@observacion,1)"
            Dim comando36 As New SqlCommand(Consulta36, cn)
            comando36.Parameters.AddWithValue("@fecha", CStr(Now))
            comando36.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
            comando36.Parameters.AddWithValue("@observacion", "Eliminado el plato " & row.Cells("MUNOMBRE").Value & " del menú " & row.Cells("MEUNOMBRE").Value & " del " & Mid(row.Cells("MUFECHA").Value, 1, 10))
            Dim da36 As New SqlDataAdapter(comando36)
            Dim dt36 As New DataTable
            comando36.CommandTimeout = 100
            Try
                da36.Fill(dt36)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                cn.Close()
                Exit Sub
            End Try
        Next

        Dim consulta40 As String
        consulta40 = "SELECT MUID,MUFECHA,MEUNOMBRE,CMNOMBRE,MUNOMBRE,MUEMPLEADO,MUACCION
        ,(select distinct MEUNOMBRE from TPVHOSPEDERIA.dbo.MENUS inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUIDINFANTIL = MEUID WHERE me.muid = muid)
        FROM TPVHOSPEDERIA.dbo.MENUS me
        inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUTIPOMENU = MEUID
        inner join TPVHOSPEDERIA.dbo.CATEGORIAMENU on MUCATEGORIA = CMID
        WHERE MUFECHA = @fecha
        ORDER BY MUNOMBRE"
        Dim comando40 As New SqlCommand(consulta40, cn)
        ' The refresh uses DateTimePickerañfech, not the search picker, so after deleting a
        ' searched date the grid shows the add date.
        comando40.Parameters.AddWithValue("@fecha", Mid(DateTimePickerañfech.Value, 1, 10))
        Dim da40 As New SqlDataAdapter(comando40)
        Dim dt40 As New DataTable
        comando40.CommandTimeout = 100
        Try
            da40.Fill(dt40)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los platos del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.DataGridViewMENUS.DataSource = dt40
        Me.DataGridViewMENUS.Columns(0).Visible = False
        Me.DataGridViewMENUS.Columns(1).HeaderText = "Fecha"
        Me.DataGridViewMENUS.Columns(1).Width = 80
        Me.DataGridViewMENUS.Columns(2).HeaderText = "Tipo menú"
        Me.DataGridViewMENUS.Columns(2).Width = 100
        Me.DataGridViewMENUS.Columns(3).HeaderText = "Categoría"
        Me.DataGridViewMENUS.Columns(3).Width = 100
        Me.DataGridViewMENUS.Columns(4).HeaderText = "Nombre"
        Me.DataGridViewMENUS.Columns(4).Width = 200
        Me.DataGridViewMENUS.Columns(5).HeaderText = "Usuario"
        Me.DataGridViewMENUS.Columns(5).Width = 120
        Me.DataGridViewMENUS.Columns(6).HeaderText = "Fecha acción"
        Me.DataGridViewMENUS.Columns(6).Width = 100
        Me.DataGridViewMENUS.Columns(7).HeaderText = "Asociado"
        Me.DataGridViewMENUS.Columns(7).Width = 100

        cn.Close()

    End Sub

    ''' <summary>
    ''' Builds and opens a PDF menu for the date in DateTimePickerimp and the type in
    ''' ComboBoxtpomenuimp. Non-infant dishes go into a flowing title table, grouped by category.
    ''' Infant dishes and the free text from RichTextBoxadi are drawn at fixed spots on the first
    ''' page.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

        If Me.ComboBoxtpomenuimp.Text = "" Then
            MsgBox("No se ha metido el tipo de menu a imprimir. Operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim ESMENUGRUPOpdf As Integer = 0
        ' Matched by display text. For "Menú grupo" both price lines are left out of the PDF.
        If Me.ComboBoxtpomenuimp.Text = "Menú grupo" Then
            ESMENUGRUPOpdf = 1
        End If

        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The selected MEUID of the menu to print, passed as @tipo below.
        Dim Consulta53 = Me.ComboBoxtpomenuimp.SelectedValue
        Dim consulta40 As String
        ' Rows match either by their own type or, for infant rows, by MUIDINFANTIL. This pulls in infant dishes
        ' attached to the chosen menu type. The Infantil/other split is made later by MEUNOMBRE.
        consulta40 = "SELECT MUID,MUFECHA,MEUNOMBRE,CMNOMBRE,MUNOMBRE,MUEMPLEADO,MUACCION,MEUPRECIO,MEUID,MUIDINFANTIL,metexto
        FROM TPVHOSPEDERIA.dbo.MENUS
        inner join TPVHOSPEDERIA.dbo.TIPOSMENU on MUTIPOMENU = MEUID
        inner join TPVHOSPEDERIA.dbo.CATEGORIAMENU on MUCATEGORIA = CMID
        WHERE MUFECHA = @fecha AND (MUTIPOMENU = @tipo OR (MUTIPOMENU = 3 AND MUIDINFANTIL = @tipo))
        ORDER BY MUCATEGORIA"
        Dim comando40 As New SqlCommand(consulta40, cn)
        ' Example: printing type 5 for 05/03/2024 returns that type's dishes plus type-3 dishes
        ' whose MUIDINFANTIL is 5. Rows come sorted by MUCATEGORIA, so dishes of one category are
        ' next to each other.
        comando40.Parameters.AddWithValue("@fecha", Mid(DateTimePickerimp.Value, 1, 10))
        comando40.Parameters.AddWithValue("@tipo", Convert.ToString(Consulta53))
        Dim da40 As New SqlDataAdapter(comando40)
        Dim dt40 As New DataTable
        comando40.CommandTimeout = 100
        Try
            da40.Fill(dt40)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los platos del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Nothing is written when the date and type have no dishes.
        If dt40.Rows.Count = 0 Then
            MsgBox("No hay platos metidos.operación cancelada", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End If

        ' Shared flag set to 1 if any infant row is found. The local primeravezi used later for
        ' the infant heading is a separate variable.
        LasVariables.primeravezi = 0
        Dim nombreplato As String = ""
        Dim nombre As String
        For iI As Integer = 0 To dt40.Rows.Count - 1
            ' The trimmed MEUID text is compared with the number 3 by late binding. Infant rows
            ' supply the infant price, and every other row overwrites the main price and title
            ' text.
            If Trim(Convert.ToString(dt40.Rows(iI).Item("MEUID"))) = 3 Then
                PrecioimpMENUi = Convert.ToString(dt40.Rows(iI).Item("MEUPRECIO"))
                LasVariables.primeravezi = 1
            Else
                ' All non-infant rows share MUTIPOMENU = @tipo, so each gives the same MEUPRECIO
                ' from the joined type. The values written last are the ones the page event and
                ' price lines use.
                PrecioimpMENU = Convert.ToString(dt40.Rows(iI).Item("MEUPRECIO"))
                tEXTOMENU = Convert.ToString(dt40.Rows(iI).Item("metexto"))
            End If
        Next

        ' Only the folder is chosen. The file name is generated below from the print date and the
        ' current time.
        FolderBrowserDialogmenu.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialogmenu.ShowNewFolderButton = True
        Dim DialogResult = FolderBrowserDialogmenu.ShowDialog()

        If DialogResult = DialogResult.Cancel Then
            cn.Close()
            Exit Sub
        End If

        Dim Rutapdfi As String
        Rutapdfi = FolderBrowserDialogmenu.SelectedPath


        ' Stored in the shared field so the page header can show it. Only the first 10 characters
        ' of the picker's text form are kept.
        fechaimpMENU = Mid(DateTimePickerimp.Value, 1, 10)
        Dim APPpath As String
        APPpath = My.Application.Info.DirectoryPath.ToString
        Dim timpres As String
        Dim dimpres As String
        Dim myimpres1 As String
        ' The positions assume a day/month/year text of the date. For example, "05/03/2024" gives
        ' "05", "03" and "2024", so printing at 14:30:07 yields "Menu 05032024-143007.pdf".
        timpres = Mid(fechaimpMENU, 1, 2)
        dimpres = Mid(fechaimpMENU, 4, 2)
        myimpres1 = Mid(fechaimpMENU, 7, 4)
        LasVariables.PDFPorrah = ""

        Dim hora As Int16
        Dim minutos As Int16
        Dim segundos As Int16
        hora = Convert.ToInt16(TimeOfDay.Hour)   'Obtenemos la hora
        minutos = Convert.ToInt16(TimeOfDay.Minute)  'Obtenemos los minitos
        segundos = Convert.ToInt16(TimeOfDay.Second)
        ' Seconds in the name make a clash unlikely, but two prints within the same second target
        ' the same path, which the delete step below handles.
        LasVariables.PDFPorrah = "Menu " & timpres & dimpres & myimpres1 & "-" & Format(hora, "00") & Format(minutos, "00") & Format(segundos, "00")
        Dim pdfquepasa As String
        pdfquepasa = Rutapdfi & "\" & LasVariables.PDFPorrah & ".pdf"

        Dim CFLetra As New BaseColor(218, 141, 27)
        Dim CFLetra1 As New BaseColor(0, 74, 75)
        Dim CFLetra3 As New BaseColor(139, 18, 2)
        Dim doc As New Document(PageSize.A4)


        'Creamos un archivo nuevo con el nombre que nos pide el usuario.
        If File.Exists(pdfquepasa) Then
            ' A new Document has not been opened yet, so this check does not close anything here.
            If doc.IsOpen Then
                doc.Close()
            End If
            ' Delete throws if another program holds the file open. The user is told to close the
            ' previous PDF, and the handler stops.
            Try
                System.IO.File.Delete(pdfquepasa)
            Catch ex As Exception
                MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        If Dir(pdfquepasa, FileAttribute.Archive) <> "" Then
            Try
                Kill(pdfquepasa)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If
        ' The writer owns this FileStream, and doc.Close at the end flushes and closes it.
        ' FileShare.None keeps other processes out while the PDF is written.
        Dim writer = PdfWriter.GetInstance(doc, New FileStream(pdfquepasa, FileMode.Create, FileAccess.Write, FileShare.None))

        'Colocamos información al documento pdf
        doc.AddTitle("Impresion Menus")
        doc.AddAuthor("Gruposherco")
        doc.AddCreationDate()
        doc.AddSubject("Impresion Menus")

        'Configuramos el margen de nuestro documento pdf
        doc.SetMargins(28.5, 28.5, 70, 70)

        'Creamos los estilos que vamos a utilizar luego, estos son los colores y el tipo de letra
        Dim estiloTexto As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 16, iTextSharp.text.Font.NORMAL, BaseColor.BLUE)
        Dim estiloTexto3 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 24, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        Dim estiloTexto4 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 14, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        Dim estiloTexto5 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 14, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        Dim estiloTexto6 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 10, iTextSharp.text.Font.NORMAL, CFLetra1)
        Dim estiloTexto7 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
        Dim estiloTexto8 As iTextSharp.text.Font = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
        Dim estiloTexto9 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 26, iTextSharp.text.Font.BOLD, BaseColor.BLACK)
        Dim estiloTexto10 As iTextSharp.text.Font = FontFactory.GetFont("Times-Italic", 16, iTextSharp.text.Font.BOLD, BaseColor.BLACK)

        ' Elaboramos las tablas de 1 columna
        Dim tablaTitulo As New PdfPTable(1) 'Creamos la tabla como un objeto.
        Dim tablapis As New PdfPTable(1) 'Creamos la tabla como un objeto.
        Dim tablainfo As New PdfPTable(1) 'Creamos la tabla como un objeto.

        'Establemos el color del borde, puede ser transparente o con color es elegir
        tablaTitulo.DefaultCell.BorderColor = BaseColor.BLACK
        tablapis.DefaultCell.BorderColor = BaseColor.BLACK

        'Creamos un objeto que servira para sabe cuando insertar cambios en el pdf
        Dim pagina As New CClassPDFPagertmenu()
        ' The page event must be attached before doc.Open. The header and images are drawn when
        ' each page starts, and they read the LasVariables fields set above.
        writer.PageEvent = pagina
        doc.Open()

        'Establecemos el tamaña de la tabla en % y la añadimos al pdf
        tablaTitulo.WidthPercentage = 100
        ' These percentages only apply to tables added through doc.Add. The infant and info tables
        ' are written at absolute positions with TotalWidth, so only tablaTitulo uses its 100
        ' percent.
        tablapis.WidthPercentage = 50
        tablainfo.WidthPercentage = 50
        ' REALIZAMOS UN AJUSTE DE TAMAÑOS
        Dim configuraAncho() As Single = New Single(0) {100.0F}
        tablaTitulo.SetWidths(configuraAncho)
        tablapis.SetWidths(configuraAncho)
        tablainfo.SetWidths(configuraAncho)
        'añade categorías y platos
        Dim nfila As Integer = 0
        Dim ordenfila As Integer = 1
        Dim mtexto1 As String = ""
        Dim alingt As Integer = 0
        Dim nombrecate, nombrecatea As String
        nombrecatea = ""
        ' First pass: adult dishes only. When CMNOMBRE differs from the previous row's, a blank
        ' cell and a 24-point bold heading come first. For example, categories A, A, B give:
        ' blank, A, dish, dish, blank, B, dish.
        For iI As Integer = 0 To dt40.Rows.Count - 1
            nombre = Trim(Convert.ToString(dt40.Rows(iI).Item("MEUNOMBRE")))
            If nombre = "Infantil" Then
            Else
                nombrecate = Trim(Convert.ToString(dt40.Rows(iI).Item("MUNOMBRE")))
                Dim nombrecategoria As String = Trim(Convert.ToString(dt40.Rows(iI).Item("CMNOMBRE")))
                ' An empty category name also triggers a heading cell, so each dish with no
                ' category gets a blank line and an empty heading before it.
                If nombrecategoria = "" Or nombrecategoria <> nombrecatea Then
                    mtexto1 = vbLf
                    Dim Celda As New PdfPCell(New Phrase(mtexto1, estiloTexto)) 'Añadimos un texto con su estilo correspondiente a la celda
                    alingt = 1
                    Celda.HorizontalAlignment = alingt
                    Celda.Border = 0
                    tablaTitulo.AddCell(Celda)
                    mtexto1 = nombrecategoria & vbLf
                    Dim Celdac As New PdfPCell(New Phrase(mtexto1, estiloTexto3)) 'Añadimos un texto con su estilo correspondiente a la celda
                    alingt = 1
                    Celdac.HorizontalAlignment = alingt
                    Celdac.Border = 0
                    tablaTitulo.AddCell(Celdac)
                End If
                ' Dish names are centred (alignment 1) in the 16-point blue style, one cell per
                ' dish. Each cell makes one row, since the table has a single column.
                mtexto1 = nombrecate
                Dim Celdanombreinfanti As New PdfPCell(New Phrase(mtexto1, estiloTexto)) 'Añadimos un texto con su estilo correspondiente a la celda
                alingt = 1
                Celdanombreinfanti.HorizontalAlignment = alingt
                Celdanombreinfanti.Border = 0
                tablaTitulo.AddCell(Celdanombreinfanti)


                nombrecatea = nombrecategoria

            End If
        Next


        'importe del menú
        If ESMENUGRUPOpdf = 0 Then
            ' Price line after all adult dishes, using PrecioimpMENU from the last non-infant row.
            mtexto1 = "Importe: " & PrecioimpMENU & " €"
            Dim Celdai27 As New PdfPCell(New Phrase(mtexto1, estiloTexto9)) 'Añadimos un texto con su estilo correspondiente a la celda
            alingt = 1
            Celdai27.HorizontalAlignment = alingt
            Celdai27.Border = 0
            tablaTitulo.AddCell(Celdai27)
        End If

        Dim primeravez As Integer = 0
        Dim primeravezi As Integer = 0
        ' Second pass: infant dishes only. The "MENÚ INFANTIL" heading is added once, before the
        ' first infant row, and categories are headed in 14-point bold when the name changes.
        For iI As Integer = 0 To dt40.Rows.Count - 1
            Dim nombreplato1 As String = Trim(Convert.ToString(dt40.Rows(iI).Item("MEUNOMBRE")))
            If nombreplato1 = "Infantil" Then
                If primeravezi = 0 Then
                    mtexto1 = vbLf
                    Dim Celdajj As New PdfPCell(New Phrase(mtexto1, estiloTexto4)) 'Añadimos un texto con su estilo correspondiente a la celda
                    alingt = 1
                    Celdajj.HorizontalAlignment = alingt
                    Celdajj.Border = 0
                    tablapis.AddCell(Celdajj)
                    mtexto1 = "MENÚ INFANTIL"
                    Dim Celdajj1 As New PdfPCell(New Phrase(mtexto1, estiloTexto4)) 'Añadimos un texto con su estilo correspondiente a la celda
                    alingt = 1
                    Celdajj1.HorizontalAlignment = alingt
                    Celdajj1.Border = 0
                    tablapis.AddCell(Celdajj1)
                End If
                primeravezi = 1
                primeravez = 1
                Dim plato As String = Trim(Convert.ToString(dt40.Rows(iI).Item("MUNOMBRE")))
                Dim nombrecate1 As String = Trim(Convert.ToString(dt40.Rows(iI).Item("CMNOMBRE")))
                ' nombrecatea still holds the last category from the first pass at the start of
                ' this loop, because it is not reset between the two loops.
                If nombrecate1 = "" Or nombrecate1 <> nombrecatea Then
                    mtexto1 = nombrecate1 & vbLf
                    Dim Celdaar As New PdfPCell(New Phrase(mtexto1, estiloTexto5)) 'Añadimos un texto con su estilo correspondiente a la celda
                    alingt = 1
                    Celdaar.HorizontalAlignment = alingt
                    Celdaar.Border = 0
                    tablapis.AddCell(Celdaar)
                End If
                mtexto1 = plato
                Dim Celdas As New PdfPCell(New Phrase(mtexto1, estiloTexto6)) 'Añadimos un texto con su estilo correspondiente a la celda
                alingt = 1
                Celdas.HorizontalAlignment = alingt
                Celdas.Border = 0
                tablapis.AddCell(Celdas)

                nombrecatea = nombrecate1
            End If

        Next

        ' The infant price shows only when at least one infant dish was found and the menu is not
        ' a group menu.
        If primeravez = 1 And ESMENUGRUPOpdf = 0 Then
            mtexto1 = "Importe: " & PrecioimpMENUi & " €"
            Dim Celdaboli As New PdfPCell(New Phrase(mtexto1, estiloTexto10)) 'Añadimos un texto con su estilo correspondiente a la celda
            alingt = 1
            Celdaboli.HorizontalAlignment = alingt
            Celdaboli.Border = 0
            tablapis.AddCell(Celdaboli)
        End If

        RichTextBoxadi.SelectionAlignment = HorizontalAlignment.Left
        ' Free text from RichTextBoxadi, trimmed. It goes into a single cell of the info table,
        ' centred despite the left alignment set on the control.
        mtexto1 = RichTextBoxadi.Text.Trim
        Dim Celdai03 As New PdfPCell(New Phrase(mtexto1, estiloTexto7)) 'Añadimos un texto con su estilo correspondiente a la celda
        alingt = 1
        Celdai03.HorizontalAlignment = alingt
        Celdai03.Border = 0
        tablainfo.AddCell(Celdai03)
        ' 1- PRIMERA ESCRITURA, menú infantil
        tablapis.TotalWidth = 300
        ' Writes every row (0 to -1) of the infant table straight onto the current page. Its
        ' top-left corner sits at (30, 300), 300 points wide, over the lower part of the first
        ' page.
        tablapis.WriteSelectedRows(0, -1, 30, 300, writer.DirectContent)
        '2- SEGUNDA ESCRITURA, texto adicional
        tablainfo.TotalWidth = 200
        ' The extra text is drawn 200 points wide at x 350 and y 270, to the right of the infant
        ' block. Like the infant table, it does not move the document's flowing content.
        tablainfo.WriteSelectedRows(0, -1, 350, 270, writer.DirectContent)

        Me.Cursor = Cursors.Default
        'escribe el pdf
        doc.Add(tablaTitulo)
        'Cerramos el documento e iniciamos su escritura
        doc.Close()
        ' doc.Close has finished and released the file, so it can be opened with the application
        ' associated with .pdf.
        System.Diagnostics.Process.Start(pdfquepasa)
        ESMENUGRUPOpdf = 0
        cn.Close()

    End Sub

    ''' <summary>
    ''' Close button. Removes the matching button from the main form's FlowLayoutBotones, then
    ''' disposes and closes this form.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Buttons are matched by their exact text "Añadir Menus". Every control with that text in
        ' the panel is disposed.
        For Each ctl As Control In Principal.FlowLayoutBotones.Controls
            If ctl.Text = "Añadir Menus" Then
                ctl.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the infant panel only when the "Infantil" entry, value 3, is picked. Choosing another
    ''' type does not run either branch, so the panel stays as it was until the add handler hides
    ''' it.
    ''' </summary>
    Private Sub ComboBoxtmenu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxtmenu.SelectedIndexChanged
        If ComboBoxtmenu.Text = "Infantil" Then
            Dim IDmenuplatoinf = ComboBoxtmenu.SelectedValue
            If IDmenuplatoinf = 3 Then
                Panelinf.Visible = True
            Else
                Panelinf.Visible = False
                ComboBoxmenuinf.Text = ""
            End If
        End If

    End Sub

    Private Sub TextBoxcantpla_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxcantpla.KeyPress
        Dim caracter As Char = e.KeyChar
        ' Marking the key as handled drops it, so only digits and control keys such as Backspace
        ' reach the quantity box.
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) Then e.Handled = True
    End Sub
End Class
