' Maintains the hotel's room catalogue in SQL Server through a Windows Forms screen. On load it
' fills four lookup combo boxes (stay type, room type, bed type, heating) and a grid of every room
' joined to those lookups, and a click on a row header copies that row back into the editing
' controls. Adding a room validates the fields, rejects a duplicate number, inserts into
' HABITACIONES and then hands today's and later FECHAS days to GrabaFechasConPrecio, which writes
' one FECHASCONPRECIO row per day. Modifying updates the row whose HAID sits in Label1hid and then
' moves its future FECHASCONPRECIO rows to the new number, type and bed. Each handler opens and
' closes its own connection from CadenaConexionPrivaviaH, and after an add or modify the grid is
' rebuilt with the load query, so the column indexes 0 to 24 used for formatting must follow that
' SELECT list.
Imports System.Data.SqlClient

''' <summary>
''' Room flags are stored as text: bath, basin, shower, WC, refurbished, view, extra bed and
''' wheelchair use "S" or "N", and the blocked flag uses "0" or "1". Every handler converts between
''' these codes, the check boxes and the SI/NO combo.
''' </summary>
Public Class ConfigHabitaciones
    Private ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
    ''' <summary>
    ''' Builds the four lookup combos and then the room grid. If any query fails, a message is shown
    ''' and the method returns at once, so the later combos and the grid stay unfilled.
    ''' </summary>
    Private Sub ConfigHabitaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
        ' Every command in this method reuses this local connection. Fill leaves an already open
        ' connection open, so it stays open across all five queries until the final Close.
        ConexionPrivaviaH.Open()
        If ConexionPrivaviaH.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The "Sucias" button and its date are hidden in the designer and shown only to the administrator.
        If Nivelacceso = "10" Then
            DateTimePickerlimp.Visible = True
            Buttonlimp.Visible = True
        End If
        'RECUPERO Las TIPO DE ESTANCIA PARA ELL COMBO
        Dim COMANDO = New SqlCommand("SELECT TEID,TENOMBRE FROM SHERCOGESTIONHOTEL.dbo.TIPOESTANCIA ORDER BY TENOMBRE", ConexionPrivaviaH)
        ' Fill raises the exception when a query fails, which is why only the Fill call sits
        ' inside the Try.
        Dim adapter2 = New SqlDataAdapter(COMANDO)
        Dim tabla2 = New DataTable
        Try
            adapter2.Fill(tabla2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de estancias", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The DataSource is cleared before Items.Clear because WinForms refuses to edit the Items
        ' of a bound combo. It is then rebound to the fresh table.
        ComboBoxHTE.DataSource = Nothing
        ComboBoxHTE.Items.Clear()
        With ComboBoxHTE
            .DataSource = tabla2
            .DisplayMember = "TENOMBRE"
            .ValueMember = "TEID"
            ' The box starts with empty text. The add and modify handlers reject empty combo text,
            ' so the user must choose a value before saving.
            .Text = ""
        End With

        'RECUPERO Las TIPO DE habitacion PARA ELL COMBO
        Dim COMANDOtih = New SqlCommand("SELECT CHID,CHNOMBRE FROM SHERCOGESTIONHOTEL.dbo.TIPOHABITACION ORDER BY CHNOMBRE", ConexionPrivaviaH)
        Dim adapterTIH = New SqlDataAdapter(COMANDOtih)
        Dim tablatih = New DataTable
        Try
            adapterTIH.Fill(tablatih)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ComboBoxHTH.DataSource = Nothing
        ComboBoxHTH.Items.Clear()
        With ComboBoxHTH
            .DataSource = tablatih
            .DisplayMember = "CHNOMBRE"
            .ValueMember = "CHID"
            .Text = ""
        End With

        'RECUPERO Las TIPO DE cama PARA ELL COMBO
        Dim COMANDOtic = New SqlCommand("SELECT TCID,TCNOMBRECAMA FROM SHERCOGESTIONHOTEL.dbo.TIPOCAMA order by TCNOMBRECAMA", ConexionPrivaviaH)
        Dim adapterTIC = New SqlDataAdapter(COMANDOtic)
        Dim tablaTic = New DataTable
        Try
            adapterTIC.Fill(tablaTic)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de Cama", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ComboBoxHTC.DataSource = Nothing
        ComboBoxHTC.Items.Clear()
        With ComboBoxHTC
            .DataSource = tablaTic
            .DisplayMember = "TCNOMBRECAMA"
            .ValueMember = "TCID"
            .Text = ""
        End With

        'RECUPERO LOS tipo de calefacion
        Dim COMANDOtc = New SqlCommand("SELECT CFID,CFNOMBRE FROM SHERCOGESTIONHOTEL.dbo.CALEFACCION order by CFNOMBRE", ConexionPrivaviaH)
        Dim adaptertc = New SqlDataAdapter(COMANDOtc)
        Dim tablatc = New DataTable
        Try
            adaptertc.Fill(tablatc)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de caleffacion", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ComboBoxHBQ.DataSource = Nothing
        ComboBoxHBQ.Items.Clear()
        With ComboBoxHBQ
            .DataSource = tablatc
            .DisplayMember = "CFNOMBRE"
            .ValueMember = "CFID"
            .Text = ""
        End With
        'Recupero las habitaciones para la tabla
        Dim comando1 = New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,TENOMBRE,CHNOMBRE,CFNOMBRE,TCNOMBRECAMA
                        ,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,HAPRECIO,hacapacidad,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,habloqueada
                        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
                        inner join TIPOHABITACION on CHID = HATIPOHABITACION
                        inner join TIPOESTANCIA on TEID = HATIPOESTACIA
                        inner join TIPOCAMA on TCID = HAIDCAMA
                        inner join CALEFACCION on CFID = HAIDCALEFACCION
                        order by CAST(HANUMEROHAB AS INT)", ConexionPrivaviaH)
        ' Because the joins are inner joins, a room whose type, stay, bed or heating id has no
        ' lookup row is not listed. The order uses CAST(HANUMEROHAB AS INT), so if any room number
        ' is not numeric the query errors and the catch below stops the load.
        Dim adapter1 = New SqlDataAdapter(comando1)
        Dim tabla1 = New DataTable
        Try
            adapter1.Fill(tabla1)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar el listado de las habitaciones", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Rows alternate between light grey and white, and long text wraps inside cells.
        DataGridViewHABITA.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewHABITA.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewHABITA.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Binding the DataTable creates one column per SELECT field, in order. From here on every
        ' column is addressed by that position: 0 HAID, 1 number, 2 name, 3 to 7 the S/N flags, 8
        ' to 11 the lookup names, 12 to 15 HAESTADO and the three images, 16 price, 17 capacity,
        ' 18 to 20 neighbours, 21 to 23 view, wheelchair and extra bed, 24 blocked.
        DataGridViewHABITA.DataSource = tabla1
        ' HAID is hidden from view but still held in the row. The row-header click copies it into
        ' Label1hid, and the modify handler uses it as the key.
        DataGridViewHABITA.Columns(0).Visible = False

        DataGridViewHABITA.Columns(1).HeaderText = "Nº"
        DataGridViewHABITA.Columns(1).Width = 40
        DataGridViewHABITA.Columns(2).HeaderText = "Nombre"
        DataGridViewHABITA.Columns(2).Width = 200
        DataGridViewHABITA.Columns(3).HeaderText = "Baño"
        DataGridViewHABITA.Columns(3).Width = 50
        DataGridViewHABITA.Columns(4).HeaderText = "Lavabo"
        DataGridViewHABITA.Columns(4).Width = 50
        DataGridViewHABITA.Columns(5).HeaderText = "Ducha"
        DataGridViewHABITA.Columns(5).Width = 50
        DataGridViewHABITA.Columns(6).HeaderText = "WC"
        DataGridViewHABITA.Columns(6).Width = 50
        DataGridViewHABITA.Columns(7).HeaderText = "Reformada"
        DataGridViewHABITA.Columns(7).Width = 65
        DataGridViewHABITA.Columns(8).HeaderText = "Estancia"
        DataGridViewHABITA.Columns(8).Width = 100
        DataGridViewHABITA.Columns(9).HeaderText = "Tipo"
        DataGridViewHABITA.Columns(9).Width = 100
        DataGridViewHABITA.Columns(10).HeaderText = "Calefación"
        DataGridViewHABITA.Columns(10).Width = 120
        DataGridViewHABITA.Columns(11).HeaderText = "Cama"
        DataGridViewHABITA.Columns(11).Width = 120

        ' Columns 12 to 15 (HAESTADO, HAIMAGEN1, HAIMAGEN2, HAIMAGEN3) stay bound but are not
        ' displayed.
        DataGridViewHABITA.Columns(12).Visible = False
        DataGridViewHABITA.Columns(13).Visible = False
        DataGridViewHABITA.Columns(14).Visible = False
        DataGridViewHABITA.Columns(15).Visible = False


        DataGridViewHABITA.Columns(16).HeaderText = "Precio"
        DataGridViewHABITA.Columns(16).Width = 80
        DataGridViewHABITA.Columns(17).HeaderText = "PAX"
        DataGridViewHABITA.Columns(17).Width = 50
        DataGridViewHABITA.Columns(18).HeaderText = "HabIzq"
        DataGridViewHABITA.Columns(18).Width = 80
        DataGridViewHABITA.Columns(19).HeaderText = "HabDch"
        DataGridViewHABITA.Columns(19).Width = 80
        DataGridViewHABITA.Columns(20).HeaderText = "Habenf"
        DataGridViewHABITA.Columns(20).Width = 80
        DataGridViewHABITA.Columns(21).HeaderText = "Cruz"
        DataGridViewHABITA.Columns(21).Width = 40
        DataGridViewHABITA.Columns(22).HeaderText = "Silla"
        DataGridViewHABITA.Columns(22).Width = 40
        DataGridViewHABITA.Columns(23).HeaderText = "Sup"
        DataGridViewHABITA.Columns(23).Width = 40

        DataGridViewHABITA.Columns(24).HeaderText = "Blq"
        DataGridViewHABITA.Columns(24).Width = 30


        ' The S/N flag columns 3 to 7 are centred, as are the short columns 17 to 24 below.
        DataGridViewHABITA.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridViewHABITA.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The loop touches indexes 0 to 24, the 25 fields of the SELECT. If the query returned
        ' fewer columns, Columns(i) would throw.
        For i As Integer = 0 To 24 ' Número de columnas a modificar
            DataGridViewHABITA.Columns(i).HeaderCell.Style.BackColor = Color.LightGray
        Next

        ConexionPrivaviaH.Close()
    End Sub

    ''' <summary>
    ''' Inserts a new room. The steps are: check the form, connect, reject a duplicate number,
    ''' reject shower plus bath, confirm the bed type exists, insert, write future price rows, then
    ''' rebuild the grid. Every failure up to the insert leaves the database untouched.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' insertar una habitacion

        'comprobamos los combos y las textbox
        If ComboBoxHBQ.Text = "" Then
            MsgBox("No se ha puesto a que bloque de calefacción a la que pertenece la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTC.Text = "" Then
            MsgBox("No se ha puesto que tipo de cama tiene la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTE.Text = "" Then
            MsgBox("No se ha puesto que tipo de estancia es la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTH.Text = "" Then
            MsgBox("No se ha puesto que tipo es la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxNUMHAB.Text = "" Then
            MsgBox("No se ha puesto el nº de la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhdch.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene a la derecha la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhizq.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene a la izquierda la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhenf.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene enfrente la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxCFPAX.Text = "" Then
            MsgBox("No se ha puesto que PAX tiene la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Any combo text other than "SI" keeps "0". That includes an empty combo, which this
        ' handler, unlike modify, does not reject.
        Dim bloqueada As String = "0"
        Select Case ComboBoxHBloqueada.Text
            Case "NO"
                bloqueada = "0"
            Case "SI"
                bloqueada = "1"
        End Select
        'conectamos con la base de datos
        Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
        ' The connection is opened only after every check that needs no database has passed.
        ConexionPrivaviaH.Open()
        If ConexionPrivaviaH.State = ConnectionState.Open Then
            ' The wait cursor is set here, so each exit from now on resets it to the default.
            Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'comprobamos que no exista el nº de la habitacion
        Dim comando2 = New SqlCommand("SELECT * FROM HABITACIONES where HANUMEROHAB = @numhab", ConexionPrivaviaH)
        ' The number is trimmed before the comparison, so " 12 " is checked and stored as "12". A
        ' single matching row is enough to refuse the insert.
        comando2.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        Dim adapter2 = New SqlDataAdapter(comando2)
        Dim tabla2 = New DataTable
        Try
            adapter2.Fill(tabla2)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si esta repetido el nº de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        ' The duplicate check and the insert are separate statements with no transaction between
        ' them.
        If tabla2.Rows.Count > 0 Then
            MsgBox("Ya hay una habitación con ese numero", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End If
        'llevo a cabo la insercion
        Dim banno As String = "N"
        ' Each flag starts as "N" and becomes "S" only if its check box is ticked. An unticked box
        ' is written as "N", never left null.
        Dim ducha As String = "N"
        Dim lavabo As String = "N"
        Dim wc As String = "N"
        Dim reformada As String = "N"
        Dim cruz As String = "N"
        Dim silla As String = "N"
        Dim sup As String = "N"
        If CheckBoxducha.Checked = True Then
            ducha = "S"
        End If
        If CheckBoxhbaño.Checked = True Then
            banno = "S"
        End If
        If CheckBoxhlavabo.Checked = True Then
            lavabo = "S"
        End If
        If CheckBoxhwc.Checked = True Then
            wc = "S"
        End If
        If CheckBoxhref.Checked = True Then
            reformada = "S"
        End If
        If CheckBoxhcruz.Checked = True Then
            cruz = "S"
        End If
        If CheckBoxhsilla.Checked = True Then
            silla = "S"
        End If
        If CheckBoxhcabecama.Checked = True Then
            sup = "S"
        End If
        ' A room may have a shower or a bath, not both. With both ticked, the connection opened
        ' above is closed and nothing is written.
        If ducha = "S" And banno = "S" Then
            MsgBox("No puede tener ducha y baño a la vez. uno u otro", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End If
        ' SelectedValue holds the ValueMember id of the chosen item. If the user typed text that
        ' matches no item it can be Nothing, and Convert.ToString then passes an empty string to
        ' the query.
        Dim idcama = ComboBoxHTC.SelectedValue
        Dim idhabitacion = ComboBoxHTH.SelectedValue
        Dim idestactia = ComboBoxHTE.SelectedValue
        Dim idcalefaccion = ComboBoxHBQ.SelectedValue


        ' This query only confirms that the chosen bed id has a TIPOCAMA row. With no match, the
        ' check below stops before the insert.
        Dim comandoCap As String = "SELECT TCCAPACIDAD FROM TIPOCAMA where TCID = @idcama"
        Dim comando6 = New SqlCommand(comandoCap, ConexionPrivaviaH)
        comando6.Parameters.AddWithValue("@idcama", Convert.ToString(idcama))
        Dim adapter6 = New SqlDataAdapter(comando6)
        Dim tabla6 = New DataTable
        Try
            adapter6.Fill(tabla6)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar la capacidad de la habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        If tabla6.Rows.Count = 0 Then
            MsgBox("No se ha podido encontrar la capacidad de la habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End If

        ' The stored capacity is whatever TextBoxCFPAX holds. ComboBoxHTC_SelectedIndexChanged
        ' fills it from TCCAPACIDAD when the bed changes, but the user may overwrite it.
        Dim capacidadhab As String = TextBoxCFPAX.Text.Trim

        Dim comando5 As String = "insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,
        HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HACAPACIDAD,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,HABLOQUEADA)
        values (@numhab,@nombre,@banno,@lavabo,
        @ducha,@wc,@reformada,@idhabitacion,@idestancia,@idcalefaccion,
        @idcama,@hizq,@hdch,@henf,@param1,@capacidad
        ,@cruz,@sup,@silla,@bloqueada)"
        ' Parameters are matched by name, so the order of the AddWithValue calls need not follow
        ' the VALUES list. @param1 is added later, inside the Try, because the price must be
        ' parsed first.
        Dim comando3 = New SqlCommand(comando5, ConexionPrivaviaH)
        comando3.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        comando3.Parameters.AddWithValue("@nombre", TextBoxNOMHA.Text.Trim)
        comando3.Parameters.AddWithValue("@banno", banno)
        comando3.Parameters.AddWithValue("@lavabo", lavabo)
        comando3.Parameters.AddWithValue("@ducha", ducha)
        comando3.Parameters.AddWithValue("@wc", wc)
        comando3.Parameters.AddWithValue("@reformada", reformada)
        comando3.Parameters.AddWithValue("@idhabitacion", Convert.ToString(idhabitacion))
        comando3.Parameters.AddWithValue("@idestancia", Convert.ToString(idestactia))
        comando3.Parameters.AddWithValue("@idcalefaccion", Convert.ToString(idcalefaccion))
        comando3.Parameters.AddWithValue("@idcama", Convert.ToString(idcama))
        comando3.Parameters.AddWithValue("@hizq", TextBoxhizq.Text.Trim)
        comando3.Parameters.AddWithValue("@hdch", TextBoxhdch.Text.Trim)
        comando3.Parameters.AddWithValue("@henf", TextBoxhenf.Text.Trim)
        comando3.Parameters.AddWithValue("@capacidad", capacidadhab)
        comando3.Parameters.AddWithValue("@cruz", cruz)
        comando3.Parameters.AddWithValue("@sup", sup)
        comando3.Parameters.AddWithValue("@silla", silla)
        comando3.Parameters.AddWithValue("@bloqueada", bloqueada)
        Dim adapter3 = New SqlDataAdapter(comando3)
        Dim tabla3 = New DataTable
        ' CDec reads TextBoxhprecio in the current culture. With a comma decimal separator,
        ' "45,50" gives 45.50. Empty or non-numeric text throws, the catch shows the message, and
        ' no row is inserted.
        Dim precio As Decimal
        Try
            precio = CDec(TextBoxhprecio.Text)
            comando3.Parameters.AddWithValue("@param1", precio)
            ' Fill is used here to run the INSERT. It returns no rows, so tabla3 stays empty.
            adapter3.Fill(tabla3)
        Catch ex As Exception
            MsgBox("No se ha podido insertar la nueva habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try

        ' actualizamos las fechas con el precio
        Dim comando80 = "SELECT  [dia]  FROM [SHERCOGESTIONHOTEL].[dbo].[FECHAS] where dia >= @hoy order by dia"
        Dim comando7 = New SqlCommand(comando80, ConexionPrivaviaH)
        ' @hoy is the first ten characters of Date.Now rendered as text. When the date part of
        ' that text is ten characters long, this drops the time, and SQL Server converts the
        ' string when it compares it with dia.
        comando7.Parameters.AddWithValue("@hoy", Mid(Date.Now, 1, 10))
        Dim adapter7 = New SqlDataAdapter(comando7)
        Dim tabla7 = New DataTable
        Try
            ' tabla7 holds every FECHAS day from today onward, in date order. Price rows are
            ' written only for these days; earlier days get none for the new room.
            adapter7.Fill(tabla7)
        Catch ex As Exception
            MsgBox("No se ha podido insertar el nuevo usuario" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try

        ' Recupero los items de la habitacion 
        Dim comandoh = "SELECT [HANUMEROHAB],HAPRECIO,HATIPOHABITACION,HAIDCAMA FROM [SHERCOGESTIONHOTEL].[dbo].[HABITACIONES] WHERE HANUMEROHAB = @numhab order by [HANUMEROHAB]"
        ' The new room is read back by its number so that GrabaFechasConPrecio receives the price,
        ' type and bed exactly as stored. With 300 future days, one room yields 300
        ' FECHASCONPRECIO inserts.
        Dim comandoHAB = New SqlCommand(comandoh, ConexionPrivaviaH)
        comandoHAB.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        Dim adapterh = New SqlDataAdapter(comandoHAB)
        Dim tablah = New DataTable
        Try
            adapterh.Fill(tablah)
        Catch ex As Exception
            MsgBox("No se ha podido insertar el nuevo usuario" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        ' grabo los datos de la habitacion para cada fecha
        ' tabla7 contiene todas las fechas a partir del limite
        ' tablah contiene los datos de la habitacion
        GrabaFechasConPrecio(tabla7, tablah, ConexionPrivaviaH)
        ' The cursor is reset once the per-day price rows are written. The grid refresh below runs
        ' with the normal cursor.
        Cursor = Cursors.Default

        ' Recupero las habitaciones para la tabla
        Dim comando4 = New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,TENOMBRE,CHNOMBRE,CFNOMBRE,TCNOMBRECAMA
                        ,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,HAPRECIO,hacapacidad,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,habloqueada
                        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
                        inner join TIPOHABITACION on CHID = HATIPOHABITACION
                        inner join TIPOESTANCIA on TEID = HATIPOESTACIA
                        inner join TIPOCAMA on TCID = HAIDCAMA
                        inner join CALEFACCION on CFID = HAIDCALEFACCION
                        order by CAST(HANUMEROHAB AS INT)", ConexionPrivaviaH)
        ' The same query as the load is used, so the column positions in the formatting that
        ' follows stay valid. If this refresh fails, the room and its price rows are already
        ' saved.
        Dim adapter4 = New SqlDataAdapter(comando4)
        Dim tabla4 = New DataTable
        Try
            adapter4.Fill(tabla4)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar el listado de las habitaciones", MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        DataGridViewHABITA.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewHABITA.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewHABITA.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Rebinding regenerates the columns, which is why every header, width, visibility and
        ' alignment is set again.
        DataGridViewHABITA.DataSource = tabla4
        DataGridViewHABITA.Columns(0).Visible = False

        DataGridViewHABITA.Columns(1).HeaderText = "Nº"
        DataGridViewHABITA.Columns(1).Width = 40
        DataGridViewHABITA.Columns(2).HeaderText = "Nombre"
        DataGridViewHABITA.Columns(2).Width = 200
        DataGridViewHABITA.Columns(3).HeaderText = "Baño"
        DataGridViewHABITA.Columns(3).Width = 50
        DataGridViewHABITA.Columns(4).HeaderText = "Lavabo"
        DataGridViewHABITA.Columns(4).Width = 50
        DataGridViewHABITA.Columns(5).HeaderText = "Ducha"
        DataGridViewHABITA.Columns(5).Width = 50
        DataGridViewHABITA.Columns(6).HeaderText = "WC"
        DataGridViewHABITA.Columns(6).Width = 50
        DataGridViewHABITA.Columns(7).HeaderText = "Reformada"
        DataGridViewHABITA.Columns(7).Width = 65
        DataGridViewHABITA.Columns(8).HeaderText = "Estancia"
        DataGridViewHABITA.Columns(8).Width = 100
        DataGridViewHABITA.Columns(9).HeaderText = "Tipo"
        DataGridViewHABITA.Columns(9).Width = 100
        DataGridViewHABITA.Columns(10).HeaderText = "Calefación"
        DataGridViewHABITA.Columns(10).Width = 120
        DataGridViewHABITA.Columns(11).HeaderText = "Cama"
        DataGridViewHABITA.Columns(11).Width = 120

        DataGridViewHABITA.Columns(12).Visible = False
        DataGridViewHABITA.Columns(13).Visible = False
        DataGridViewHABITA.Columns(14).Visible = False
        DataGridViewHABITA.Columns(15).Visible = False

        DataGridViewHABITA.Columns(16).HeaderText = "Precio"
        DataGridViewHABITA.Columns(16).Width = 80
        DataGridViewHABITA.Columns(17).HeaderText = "PAX"
        DataGridViewHABITA.Columns(17).Width = 50
        DataGridViewHABITA.Columns(18).HeaderText = "HabIzq"
        DataGridViewHABITA.Columns(18).Width = 80
        DataGridViewHABITA.Columns(19).HeaderText = "HabDch"
        DataGridViewHABITA.Columns(19).Width = 80
        DataGridViewHABITA.Columns(20).HeaderText = "Habenf"
        DataGridViewHABITA.Columns(20).Width = 80
        DataGridViewHABITA.Columns(21).HeaderText = "Cruz"
        DataGridViewHABITA.Columns(21).Width = 40
        DataGridViewHABITA.Columns(22).HeaderText = "Silla"
        DataGridViewHABITA.Columns(22).Width = 40
        DataGridViewHABITA.Columns(23).HeaderText = "Sup"
        DataGridViewHABITA.Columns(23).Width = 40
        DataGridViewHABITA.Columns(24).HeaderText = "Blq"
        DataGridViewHABITA.Columns(24).Width = 30


        DataGridViewHABITA.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridViewHABITA.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For k As Integer = 0 To 24 ' Número de columnas a modificar
            DataGridViewHABITA.Columns(k).HeaderCell.Style.BackColor = Color.LightGray
        Next
        ' Only the number and name are cleared. The other fields and check boxes keep their
        ' values, ready for entering a similar room.
        TextBoxNOMHA.Text = ""
        TextBoxNUMHAB.Text = ""
        ConexionPrivaviaH.Close()
    End Sub

    ''' <summary>
    ''' Writes one FECHASCONPRECIO row per date in tabla7 (column dia) for each room in tablah
    ''' (HANUMEROHAB, HAPRECIO, HATIPOHABITACION, HAIDCAMA). Creafechas uses it too.
    ''' </summary>
    Friend Shared Sub GrabaFechasConPrecio(tabla7 As DataTable, tablah As DataTable, ConexionPrivaviaH As SqlConnection)
        ' i is the last date index. With an empty tabla7 the range 0 To -1 is empty, so nothing is
        ' inserted.
        Dim i As Integer = tabla7.Rows.Count - 1
        Dim j As Integer
        Dim l As Integer
        For j = 0 To i
            ' Inserts run for every pair of date and room. Creating one room for 365 days issues
            ' 365 inserts, and 40 rooms over the same days would issue 14,600.
            For l = 0 To tablah.Rows.Count - 1
                ' HAPRECIO goes to text and is then converted back to Decimal in the current
                ' culture. A null price becomes an empty string, which cannot convert and throws.
                Dim precioforanea As Decimal = Convert.ToString(tablah.Rows(l)("HAPRECIO"))
                Dim comandoHIs = "insert into [SHERCOGESTIONHOTEL].[dbo].FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO ,[FPTIPOHAB] ,[FPTIPOCAMA]) 
                values (@fecha,
                @numhab,@param1,@tipohab,
                @tipocama)"
                Dim comandoHI = New SqlCommand(comandoHIs, ConexionPrivaviaH)
                ' The day is passed as its text form, and SQL Server converts it when inserting
                ' into FPFECHA.
                comandoHI.Parameters.AddWithValue("@fecha", Convert.ToString(tabla7.Rows(j)("dia")))
                comandoHI.Parameters.AddWithValue("@numhab", Convert.ToString(tablah.Rows(l)("HANUMEROHAB")))
                comandoHI.Parameters.AddWithValue("@tipohab", Convert.ToString(tablah.Rows(l)("HATIPOHABITACION")))
                comandoHI.Parameters.AddWithValue("@tipocama", Convert.ToString(tablah.Rows(l)("HAIDCAMA")))
                Dim adapterHI = New SqlDataAdapter(comandoHI)
                Dim tablaHI = New DataTable
                ' The price is passed as the Decimal read from the room row, not from any text
                ' box.
                comandoHI.Parameters.AddWithValue("@param1", precioforanea)
                adapterHI.Fill(tablaHI)
            Next
            ' DoEvents runs once per date, after all the rooms for that date are done. This keeps
            ' the window repainting during long runs and also lets other clicks be handled while
            ' the loop is still going.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Updates the room chosen in the grid, by HAID. The new number must not belong to another
    ''' room. Afterwards the room's FECHASCONPRECIO rows from today on are moved to the new number,
    ''' type and bed, and the grid is rebuilt.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        'Modificar una habitacion
        'comprobamos los combos y las textbox
        If ComboBoxHBQ.Text = "" Then
            MsgBox("No se ha puesto a que bloque de calefacción a la que pertenece la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTC.Text = "" Then
            MsgBox("No se ha puesto que tipo de cama tiene la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTE.Text = "" Then
            MsgBox("No se ha puesto que tipo de estancia es la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxHTH.Text = "" Then
            MsgBox("No se ha puesto que tipo es la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxNUMHAB.Text = "" Then
            MsgBox("No se ha puesto el nº de la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhdch.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene a la derecha la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhizq.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene a la izquierda la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxhenf.Text = "" Then
            MsgBox("No se ha puesto que habitación tiene enfrente la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Modify insists that the blocked combo has a value, but unlike add it does not check that
        ' PAX is filled.
        If ComboBoxHBloqueada.Text = "" Then
            MsgBox("No se ha puesto si esta bloqueada o no", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'comprobamos el resto
        Dim banno As String = "N"
        Dim ducha As String = "N"
        Dim lavabo As String = "N"
        Dim wc As String = "N"
        Dim reformada As String = "N"
        Dim cruz As String = "N"
        Dim silla As String = "N"
        Dim sup As String = "N"
        ' As in add, any combo text other than "SI" writes "0".
        Dim bloqueada As String = "0"
        If CheckBoxducha.Checked = True Then
            ducha = "S"
        End If
        If CheckBoxhbaño.Checked = True Then
            banno = "S"
        End If
        If CheckBoxhlavabo.Checked = True Then
            lavabo = "S"
        End If
        If CheckBoxhwc.Checked = True Then
            wc = "S"
        End If
        If CheckBoxhref.Checked = True Then
            reformada = "S"
        End If
        If CheckBoxhcruz.Checked = True Then
            cruz = "S"
        End If
        If CheckBoxhsilla.Checked = True Then
            silla = "S"
        End If
        If CheckBoxhcabecama.Checked = True Then
            sup = "S"
        End If
        ' This check runs before any connection is opened, so there is nothing to close on this
        ' exit.
        If ducha = "S" And banno = "S" Then
            MsgBox("No puede tener ducha y baño a la vez. uno u otro", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim idcama = ComboBoxHTC.SelectedValue
        Dim idhabitacion = ComboBoxHTH.SelectedValue
        Dim idestactia = ComboBoxHTE.SelectedValue
        Dim idcalefaccion = ComboBoxHBQ.SelectedValue

        ' "NO" gives "0" and "SI" gives "1". The value is saved only by the update below; the
        ' combo's own handler writes nothing.
        Select Case ComboBoxHBloqueada.Text
            Case "NO"
                bloqueada = "0"
            Case "SI"
                bloqueada = "1"
        End Select
        'Conectamos a la base de datos y comprobamos que la habitacion exista
        Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
        ConexionPrivaviaH.Open()
        If ConexionPrivaviaH.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' HAID comes from Label1hid, which the row-header click fills. If no row has been chosen,
        ' or the row has since been deleted, nothing matches and the method stops with the
        ' not-found message.
        Dim comando3 = New SqlCommand("SELECT * FROM HABITACIONES where haid = @haid", ConexionPrivaviaH)
        comando3.Parameters.AddWithValue("@haid", Label1hid.Text.Trim)
        Dim adapter3 = New SqlDataAdapter(comando3)
        Dim tabla3 = New DataTable
        Try
            adapter3.Fill(tabla3)
        Catch ex As Exception
            MsgBox("No se ha podido buscar la habitación", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        If tabla3.Rows.Count = 0 Then
            MsgBox("No hay habitacion con ese número para modificar", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'si cambia el nº, comprobamos que no lo tenga otra habitacion
        Dim comando9 = New SqlCommand("SELECT * FROM HABITACIONES where HANUMEROHAB = @numhab and HANUMEROHAB <> @numhabant", ConexionPrivaviaH)
        comando9.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        ' The old number is read from the stored row. For example, renaming room 12 to 14 looks
        ' for a room numbered 14 other than 12, while keeping 12 finds nothing and passes.
        comando9.Parameters.AddWithValue("@numhabant", Convert.ToString(tabla3.Rows(0)("HANUMEROHAB")).Trim)
        Dim adapter9 = New SqlDataAdapter(comando9)
        Dim tabla9 = New DataTable
        Try
            adapter9.Fill(tabla9)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si esta repetido el nº de habitación", MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        If tabla9.Rows.Count > 0 Then
            MsgBox("Ya hay una habitación con ese numero", MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End If

        'modificamos la habitacion
        Dim comando4 = New SqlCommand("update HABITACIONES set HANUMEROHAB = @numhab,HANOMBRE = @nombre,
            HABANO = @banno,HALAVABO = @lavabo,HADUCHA = @ducha,HAWC = @wc,HAREFORMADO = @reformada,
            HATIPOHABITACION = @idhabitacion,HATIPOESTACIA = @idestancia,HAIDCALEFACCION = @idcalefaccion,HAIDCAMA = @idcama,
            HABLOQUEADA = @bloqueada,
            HAHABIZQ = @hizq,HAHABDCHA = @hdch,HAHABENFRENTE = @henf,
            HAPRECIO = @param1,HACAPACIDAD = @capacidad,HAVISTACRUZ = @cruz,HASISUPLETORIA = @sup,HASILLARUEDAS = @silla
            where haid = @haid", ConexionPrivaviaH)
        ' The update writes every field back from the form, so untouched fields are saved again
        ' with their current values.
        comando4.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        comando4.Parameters.AddWithValue("@nombre", TextBoxNOMHA.Text.Trim)
        comando4.Parameters.AddWithValue("@banno", banno)
        comando4.Parameters.AddWithValue("@lavabo", lavabo)
        comando4.Parameters.AddWithValue("@ducha", ducha)
        comando4.Parameters.AddWithValue("@wc", wc)
        comando4.Parameters.AddWithValue("@reformada", reformada)
        comando4.Parameters.AddWithValue("@idhabitacion", Convert.ToString(idhabitacion))
        comando4.Parameters.AddWithValue("@idestancia", Convert.ToString(idestactia))
        comando4.Parameters.AddWithValue("@idcalefaccion", Convert.ToString(idcalefaccion))
        comando4.Parameters.AddWithValue("@idcama", Convert.ToString(idcama))
        comando4.Parameters.AddWithValue("@bloqueada", bloqueada)
        comando4.Parameters.AddWithValue("@hizq", TextBoxhizq.Text.Trim)
        comando4.Parameters.AddWithValue("@hdch", TextBoxhdch.Text.Trim)
        comando4.Parameters.AddWithValue("@henf", TextBoxhenf.Text.Trim)
        comando4.Parameters.AddWithValue("@capacidad", TextBoxCFPAX.Text.Trim)
        comando4.Parameters.AddWithValue("@cruz", cruz)
        comando4.Parameters.AddWithValue("@sup", sup)
        comando4.Parameters.AddWithValue("@silla", silla)
        ' @haid, not the number, picks the row to update. This lets the number itself change.
        comando4.Parameters.AddWithValue("@haid", Label1hid.Text.Trim)
        Dim adapter4 = New SqlDataAdapter(comando4)
        Dim tabla4 = New DataTable
        Dim PRECIO As Decimal
        Try
            ' The price is parsed inside the Try, as in add. Unparseable text aborts the update
            ' before anything is written.
            PRECIO = CDec(TextBoxhprecio.Text)
            comando4.Parameters.AddWithValue("@param1", PRECIO)
            adapter4.Fill(tabla4)
        Catch ex As Exception
            MsgBox("No se ha podido modificar la habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Future price rows are matched by the number the room had before this update and get the
        ' new number, type and bed. FPPRECIO is left as it was, so a price change here reaches only
        ' HABITACIONES. Rows dated before today keep their old values.
        Dim comando8 = New SqlCommand("update FECHASCONPRECIO set FPNUMHABIT = @numhab,FPTIPOHAB = @idhabitacion,FPTIPOCAMA = @idcama where FPNUMHABIT = @numhabant
             and FPFECHA >= @hoy", ConexionPrivaviaH)
        comando8.Parameters.AddWithValue("@idhabitacion", Convert.ToString(idhabitacion))
        comando8.Parameters.AddWithValue("@idcama", Convert.ToString(idcama))
        comando8.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
        ' This is the number read before the update, taken from tabla3. It still names the room's
        ' FECHASCONPRECIO rows, which the statement renames to @numhab.
        comando8.Parameters.AddWithValue("@numhabant", Convert.ToString(tabla3.Rows(0)("HANUMEROHAB")).Trim)
        ' This is the same ten-character date text as in the add handler, so only FPFECHA values
        ' on or after today are touched.
        comando8.Parameters.AddWithValue("@hoy", Mid(Date.Now, 1, 10))
        Dim adapter8 = New SqlDataAdapter(comando8)
        Dim tabla8 = New DataTable
        Try
            adapter8.Fill(tabla8)
        Catch ex As Exception
            MsgBox("No se ha podido modificar la habitación en fechas con precio" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Success is reported before the grid refresh. A refresh failure after this point does not
        ' undo the saved changes.
        MsgBox("Habitación modificada con exito")


        'Recupero las habitaciones para la tabla
        Dim comando2 = New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,TENOMBRE,CHNOMBRE,CFNOMBRE,TCNOMBRECAMA
                        ,HAESTADO,HAIMAGEN1,HAIMAGEN2,HAIMAGEN3,HAPRECIO,hacapacidad,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,habloqueada
                        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
                        inner join TIPOHABITACION on CHID = HATIPOHABITACION
                        inner join TIPOESTANCIA on TEID = HATIPOESTACIA
                        inner join TIPOCAMA on TCID = HAIDCAMA
                        inner join CALEFACCION on CFID = HAIDCALEFACCION
                        order by CAST(HANUMEROHAB AS INT)", ConexionPrivaviaH)
        Dim adapter2 = New SqlDataAdapter(comando2)
        Dim tabla2 = New DataTable
        Try
            adapter2.Fill(tabla2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar el listado de las habitaciones", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        DataGridViewHABITA.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewHABITA.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewHABITA.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' The load query is rebound here, so the column formatting below must again follow its
        ' field order.
        DataGridViewHABITA.DataSource = tabla2
        DataGridViewHABITA.Columns(0).Visible = False

        DataGridViewHABITA.Columns(1).HeaderText = "Nº"
        DataGridViewHABITA.Columns(1).Width = 40
        DataGridViewHABITA.Columns(2).HeaderText = "Nombre"
        DataGridViewHABITA.Columns(2).Width = 200
        DataGridViewHABITA.Columns(3).HeaderText = "Baño"
        DataGridViewHABITA.Columns(3).Width = 50
        DataGridViewHABITA.Columns(4).HeaderText = "Lavabo"
        DataGridViewHABITA.Columns(4).Width = 50
        DataGridViewHABITA.Columns(5).HeaderText = "Ducha"
        DataGridViewHABITA.Columns(5).Width = 50
        DataGridViewHABITA.Columns(6).HeaderText = "WC"
        DataGridViewHABITA.Columns(6).Width = 50
        DataGridViewHABITA.Columns(7).HeaderText = "Reformada"
        DataGridViewHABITA.Columns(7).Width = 65
        DataGridViewHABITA.Columns(8).HeaderText = "Estancia"
        DataGridViewHABITA.Columns(8).Width = 100
        DataGridViewHABITA.Columns(9).HeaderText = "Tipo"
        DataGridViewHABITA.Columns(9).Width = 100
        DataGridViewHABITA.Columns(10).HeaderText = "Calefación"
        DataGridViewHABITA.Columns(10).Width = 120
        DataGridViewHABITA.Columns(11).HeaderText = "Cama"
        DataGridViewHABITA.Columns(11).Width = 120

        DataGridViewHABITA.Columns(12).Visible = False
        DataGridViewHABITA.Columns(13).Visible = False
        DataGridViewHABITA.Columns(14).Visible = False
        DataGridViewHABITA.Columns(15).Visible = False

        DataGridViewHABITA.Columns(16).HeaderText = "Precio"
        DataGridViewHABITA.Columns(16).Width = 80
        DataGridViewHABITA.Columns(17).HeaderText = "PAX"
        DataGridViewHABITA.Columns(17).Width = 50
        DataGridViewHABITA.Columns(18).HeaderText = "HabIzq"
        DataGridViewHABITA.Columns(18).Width = 80
        DataGridViewHABITA.Columns(19).HeaderText = "HabDch"
        DataGridViewHABITA.Columns(19).Width = 80
        DataGridViewHABITA.Columns(20).HeaderText = "Habenf"
        DataGridViewHABITA.Columns(20).Width = 80
        DataGridViewHABITA.Columns(21).HeaderText = "Cruz"
        DataGridViewHABITA.Columns(21).Width = 40
        DataGridViewHABITA.Columns(22).HeaderText = "Silla"
        DataGridViewHABITA.Columns(22).Width = 40
        DataGridViewHABITA.Columns(23).HeaderText = "Sup"
        DataGridViewHABITA.Columns(23).Width = 40
        DataGridViewHABITA.Columns(24).HeaderText = "Blq"
        DataGridViewHABITA.Columns(24).Width = 30

        DataGridViewHABITA.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridViewHABITA.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewHABITA.Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i As Integer = 0 To 24 ' Número de columnas a modificar
            DataGridViewHABITA.Columns(i).HeaderCell.Style.BackColor = Color.LightGray
        Next

        ConexionPrivaviaH.Close()
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit controls for the modify handler. CurrentRow is the row
    ''' whose header was clicked, and cells are read by the SELECT column names.
    ''' </summary>
    Private Sub DataGridViewHABITA_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewHABITA.RowHeaderMouseClick
        'pasamos los datos de las columnas
        TextBoxNUMHAB.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HANUMEROHAB").Value))
        TextBoxNOMHA.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HANOMBRE").Value))
        Dim BANNO As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HABANO").Value))
        Dim LAVABO As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HALAVABO").Value))
        Dim DUCHA As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HADUCHA").Value))
        Dim WC As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAWC").Value))
        Dim REFORMADO As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAREFORMADO").Value))
        ' Combo text is set by display name. When it matches an item, that item becomes selected,
        ' and its id is what modify later reads from SelectedValue.
        ComboBoxHTE.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("TENOMBRE").Value))
        ComboBoxHTH.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("CHNOMBRE").Value))
        ' If setting the bed name changes the selection, ComboBoxHTC_SelectedIndexChanged fills
        ' TextBoxCFPAX from TCCAPACIDAD. The stored capacity assigned two lines below then
        ' replaces it, so the order of these lines matters.
        ComboBoxHTC.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("TCNOMBRECAMA").Value))
        TextBoxhprecio.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAPRECIO").Value))
        TextBoxCFPAX.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("hacapacidad").Value))
        TextBoxhizq.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAHABIZQ").Value))
        TextBoxhdch.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAHABDCHA").Value))
        TextBoxhenf.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAHABENFRENTE").Value))
        ComboBoxHBQ.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("CFNOMBRE").Value))
        ' The hidden HAID goes into Label1hid, which the modify handler uses as the key of its
        ' UPDATE.
        Label1hid.Text = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("haid").Value))
        Dim CRUZ As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HAVISTACRUZ").Value))
        Dim SUPLETORIA As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HASISUPLETORIA").Value))
        Dim SILLARUEDAS As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HASILLARUEDAS").Value))
        Dim bloqueada As String = Trim(Convert.ToString(DataGridViewHABITA.CurrentRow.Cells("HABLOQUEADA").Value))
        ' Each box is ticked only for an exact "S" after trimming. "N", an empty cell or a null
        ' all untick it.
        If CRUZ = "S" Then
            CheckBoxhcruz.Checked = True
        Else
            CheckBoxhcruz.Checked = False
        End If
        If SILLARUEDAS = "S" Then
            CheckBoxhsilla.Checked = True
        Else
            CheckBoxhsilla.Checked = False
        End If
        If SUPLETORIA = "S" Then
            CheckBoxhcabecama.Checked = True
        Else
            CheckBoxhcabecama.Checked = False
        End If
        If BANNO = "S" Then
            CheckBoxhbaño.Checked = True
        Else
            CheckBoxhbaño.Checked = False
        End If
        If LAVABO = "S" Then
            CheckBoxhlavabo.Checked = True
        Else
            CheckBoxhlavabo.Checked = False
        End If
        If DUCHA = "S" Then
            CheckBoxducha.Checked = True
        Else
            CheckBoxducha.Checked = False
        End If

        If WC = "S" Then
            CheckBoxhwc.Checked = True
        Else
            CheckBoxhwc.Checked = False
        End If

        If REFORMADO = "S" Then
            CheckBoxhref.Checked = True
        Else
            CheckBoxhref.Checked = False
        End If
        ' "0" shows NO and any other value, including an empty cell, shows SI. If setting SI
        ' changes the selection, the blocked combo's handler raises its confirmation prompt.
        If bloqueada = "0" Then
            ComboBoxHBloqueada.Text = "NO"
        Else
            ComboBoxHBloqueada.Text = "SI"
        End If
    End Sub

    ''' <summary>
    ''' Fills the PAX box with the capacity of the chosen bed type, looked up by its display name.
    ''' </summary>
    Private Sub ComboBoxHTC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHTC.SelectedIndexChanged
        ' While the combo is being bound, Text can briefly read "System.Data.DataRowView", the
        ' item's type name. That case and an empty text are skipped, so no query runs during
        ' binding.
        If ComboBoxHTC.Text = "System.Data.DataRowView" Or ComboBoxHTC.Text = "" Then
            Exit Sub
        End If
        'CONECTAMOS A LA BASE DE DATOS
        Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
        ConexionPrivaviaH.Open()
        If ConexionPrivaviaH.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The lookup uses TCNOMBRECAMA rather than the id. If several bed types shared a name, the
        ' first row returned would supply the capacity.
        Dim comando2 = New SqlCommand("SELECT TCCAPACIDAD FROM TIPOCAMA where TCNOMBRECAMA = @nombrecama", ConexionPrivaviaH)
        comando2.Parameters.AddWithValue("@nombrecama", ComboBoxHTC.Text)
        Dim adapter2 = New SqlDataAdapter(comando2)
        Dim tabla2 = New DataTable
        Try
            adapter2.Fill(tabla2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar la capacidad de la habitación", MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        ' If the bed name has no TIPOCAMA row, PAX keeps its previous value.
        If tabla2.Rows.Count = 0 Then
            MsgBox("No tiene capacidad el tipo de cama", MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End If
        ' TCCAPACIDAD is copied as text. The add and modify handlers store that text unchanged
        ' unless the user edits it.
        TextBoxCFPAX.Text = Convert.ToString(tabla2.Rows(0)("TCCAPACIDAD"))
        ConexionPrivaviaH.Close()
    End Sub

    ''' <summary>
    ''' Marks as state '2' every room the query below lists for the date picked in
    ''' DateTimePickerlimp, then closes the connection.
    ''' </summary>
    Private Sub Buttonlimp_Click(sender As Object, e As EventArgs) Handles Buttonlimp.Click
        ' BOTON PARA LIMPIAR SUCIAS
        If Nivelacceso = "10" Then
            DateTimePickerlimp.Visible = True
            Buttonlimp.Visible = True
        End If
        ' The first ten characters of the picker value's text are used as the date compared
        ' against the reservation dates.
        Dim fecha As String = Mid(DateTimePickerlimp.Value, 1, 10)
        Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
        ConexionPrivaviaH.Open()
        If ConexionPrivaviaH.State = ConnectionState.Open Then

        End If

        ' Lists stay-type 1 rooms with a reservation that covers @fecha, started before it, and
        ' still has DRESLLAVEENTREGADA = 'N', and whose number has no DETALLEOCUPACION row for
        ' that reservation. URG is 'X' when a reservation for the same room starts on @fecha. Only
        ' HANUMEROHAB is used below.
        Dim comando = "  SELECT distinct HANUMEROHAB,'No show' as estado,HAESTADO,'Revisar' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,AHOBSERVACION,EMNOMBRE,DRESIDRESERVA    
        ,(select 'X' from DETALLERESERVAS inner join RESERVAS on DRESIDRESERVA = resid 
        where  DRESHABITACION = res.DRESHABITACION  and RESFECHAINI = @fecha ) as URG
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
        inner join RESERVAS on DRESIDRESERVA = resid
        LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
        left join EMPLEADOS on AHEMPLEADOASIG = EMID
        where HATIPOESTACIA = 1 and  ( @fecha between RESFECHAINI and RESFECHAFIN ) 
        and RESFECHAINI < @fecha AND DRESLLAVEENTREGADA = 'N'
        and HANUMEROHAB not in ( select DONUMHABIACION from DETALLEOCUPACION 
        where  res.DRESIDRESERVA = DOIDRESERVA )"
        Dim comando4 = New SqlCommand(comando, ConexionPrivaviaH)
        comando4.Parameters.AddWithValue("@fecha", fecha)
        Dim adapter4 = New SqlDataAdapter(comando4)
        Dim tabla4 = New DataTable
        ' Both the listing query and each update are allowed 100 seconds instead of the default.
        comando4.CommandTimeout = 100
        Try
            ' A failed query is reported and no room changes state.
            adapter4.Fill(tabla4)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las habitaciones a limpiar" & vbLf & ex.Message, MsgBoxStyle.Critical)
            ConexionPrivaviaH.Close()
            Exit Sub
        End Try
        ' Each listed room gets HAESTADO = '2'. DISTINCT can still return a room twice with
        ' different reservations, but setting the same value again changes nothing.
        For i As Integer = 0 To tabla4.Rows.Count - 1
            Dim habita = Convert.ToString(tabla4.Rows(i)("HANUMEROHAB"))
            Dim comando2 = "update habitaciones set haestado = '2' where HANUMEROHAB = @numhab"
            Dim comando3 = New SqlCommand(comando2, ConexionPrivaviaH)
            comando3.Parameters.AddWithValue("@numhab", habita)
            Dim adapter3 = New SqlDataAdapter(comando3)
            Dim tabla3 = New DataTable
            comando3.CommandTimeout = 100
            ' A failed update for one room is ignored, and the loop moves on to the next room.
            Try
                adapter3.Fill(tabla3)
            Catch ex As Exception

            End Try
        Next
        ConexionPrivaviaH.Close()
    End Sub

    ''' <summary>
    ''' Runs only when the combo reads SI. The prompt defaults to No, and this handler writes
    ''' nothing to the database; the blocked value is saved by the modify handler.
    ''' </summary>
    Private Sub ComboBoxHBloqueada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxHBloqueada.SelectedIndexChanged
        If ComboBoxHBloqueada.Text = "SI" Then
            Dim respuesta As MsgBoxResult = MsgBox("¿seguro que quieres bloquear esta habitación?. ¿Esta seguro?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2)
            If respuesta = MsgBoxResult.Yes Then
                ' The room type and bed are taken from the form's combos, so they describe the
                ' room as currently shown, which may not be what is saved.
                Dim ConexionPrivaviaH As New SqlConnection(CadenaConexionPrivaviaH)
                ConexionPrivaviaH.Open()
                If ConexionPrivaviaH.State = ConnectionState.Open Then

                End If
                Dim idcama = ComboBoxHTC.SelectedValue
                Dim idhabitacion = ComboBoxHTH.SelectedValue

                ' The first part lists future dates on which one reservation has as many detail
                ' lines for this room type and bed as there are rooms of that type and bed with
                ' HAESTADO up to 2. The second part lists future reservation lines already
                ' assigned to this room number. UNION removes repeated date and reservation pairs.
                Dim comando = "  SELECT    DRESFECHA,DRESIDRESERVA
            FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
            where  @idhabitacion = DRESTIPOHAB and @idcama = DRESTIPOCAMA
            and DRESFECHA >= @hoy
            group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA,DRESIDRESERVA
            HAVING COUNT(DRESFECHA) = (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
            where HAESTADO <= 2 and HATIPOHABITACION = @idhabitacion and HAIDCAMA = @idcama  
            group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
            union
            SELECT    DRESFECHA,DRESIDRESERVA
            FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
            where  DRESHABITACION = @numhab
            and DRESFECHA >= @hoy
            group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA,DRESIDRESERVA
            order by DRESFECHA"
                Dim comando2 = New SqlCommand(comando, ConexionPrivaviaH)
                comando2.Parameters.AddWithValue("@idhabitacion", Convert.ToString(idhabitacion))
                comando2.Parameters.AddWithValue("@idcama", Convert.ToString(idcama))
                comando2.Parameters.AddWithValue("@numhab", TextBoxNUMHAB.Text.Trim)
                comando2.Parameters.AddWithValue("@hoy", Mid(Date.Now, 1, 10))
                Dim adapter2 = New SqlDataAdapter(comando2)
                Dim tabla2 = New DataTable
                ' The 100-second timeout lets the grouped subquery over the whole reservation
                ' table finish.
                comando2.CommandTimeout = 100
                Try
                    ' A failed query is reported, since the conflicts could not be checked.
                    adapter2.Fill(tabla2)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si hay conflicto con reservas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                End Try
                ' The connection is closed before the report. If the query failed, tabla2 is
                ' empty, so no conflict list is shown after the error message.
                ConexionPrivaviaH.Close()
                ' Each conflict becomes a "date - reservation" line. With two rows the text holds
                ' two lines, each ending in a line feed.
                If tabla2.Rows.Count > 0 Then
                    Dim reservas As String = ""
                    For i As Integer = 0 To tabla2.Rows.Count - 1
                        reservas += Convert.ToString(tabla2.Rows(i)("DRESFECHA")) & " - " & Convert.ToString(tabla2.Rows(i)("DRESIDRESERVA")) & vbLf
                    Next
                    ' The clipboard is cleared and filled with the same list that the message
                    ' shows, so it can be pasted elsewhere.
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(reservas)
                    MsgBox("Hay conflicto con las siguientes reservas" & vbLf & "Tienes esta información copiada, dale pegar donde quieras" & vbLf & reservas)
                End If
            Else
                ' Cancelling does not reset the combo, so it still reads SI. Modify will save the
                ' room as blocked unless the combo is changed back first.
                MsgBox("Operación cancelada")
            End If
        End If
    End Sub

    ' Menú "Cerrar formulario" del botón de arriba en Principal: cierra la pantalla.
    Public Sub CierraTabla(sender As Object, e As EventArgs)
        ' The (sender, e) signature matches EventHandler, so Principal can attach this method to a
        ' menu item.
        Me.Close()
    End Sub

    ' Botón de arriba en Principal: trae la pantalla al frente.
    Public Sub PonMenuContextual2(sender As Object, e As EventArgs)
        ' The (sender, e) signature matches EventHandler, so Principal can attach this method to
        ' its button.
        Me.BringToFront()
    End Sub
End Class
