' Reloads the restaurant view after the reservation dialog closes. It fills one grid with
' restaurant bookings and meal extras for a chosen date and comparison operator, and a second grid
' with per-meal totals for that exact date. Control passes through these stages: check the
' connection and the operator, pick one of three SQL texts from the checkboxes, fill and label the
' main grid by column position, then adjust cell values and colours row by row. The totals query
' then runs on the same connection object and fills the groups grid. It also writes the shared
' fields iresrestID and FECHALIST.
Imports System.Data.SqlClient

Partial Public Class GestionReservasRest
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox2_Click_1(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' ShowDialog blocks until the dialog is closed, so everything below, including both grid
        ' reloads, runs only after the user leaves that dialog.
        ReservaRest.ShowDialog()


        ' Cleared once the dialog has returned; nothing later in this handler reads it.
        iresrestID = ""

        Dim Coneccion As New SqlConnection(CadenaConexionPrivaviaH)
        ' An open failure is swallowed here on purpose, because the State check below is what
        ' decides whether to continue.
        Try
            Coneccion.Open()
        Catch ex As Exception
        End Try

        If Coneccion.State = ConnectionState.Open Then
        Else
            'En caso de que no se haya podido estableces la conexión
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            ' Every early exit in this handler restores the default cursor before leaving.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim control As String
        ' The text is trimmed before the test, so a value of only spaces counts as missing.
        If ComboBoxrtcontrol.Text.Trim() = "" Then
            MsgBox("Falta poner el criterio de la busqueda de la fecha a mostrar")
            Coneccion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            control = ComboBoxrtcontrol.Text.Trim()
            ' Mid turns the Date into text using the current culture and keeps the first ten
            ' characters. With a day-first format such as dd/MM/yyyy HH:mm:ss, that leaves just
            ' the date part. Every query below builds its date literal with the same expression.
            FECHALIST = Mid(DateTimePickergrrt.Value, 1, 10)
        End If

        ' The combo text is spliced into the WHERE clauses as the comparison operator, so only
        ' these seven are let through. For example, choosing ">=" yields RESRFECHARES >= 'date'
        ' and ARFECHA >= 'date'.
        Select Case control
            Case "=", "<>", "!=", "<", ">", "<=", ">="
            Case Else
                MsgBox("El criterio de la busqueda de la fecha no es válido")
                Coneccion.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
        End Select

        'habitaciones

        Dim CadSelectHab As String

        Dim reshoy As String = ""
        Dim reshoy2 As String = ""
        Dim arhoy As String = ""

        ' When the box is ticked, each part also requires its action date to equal the picked
        ' date. reshoy2 goes into the restaurant SELECTs and arhoy into the extras SELECTs.
        If CheckBoxrthoy.Checked = True Then
            reshoy = " and RESFECHARESERVA = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'"
            reshoy2 = " and RESRFECHAACCION = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'"
            arhoy = " and ARFECHAACCION = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'"
        End If

        Dim vsertipocomida As String = ""
        ' The checks run in order and each one overwrites the last: Cena, then Comida, then Desay,
        ' and Todas clears the filter. If Cena and Desay are both ticked, the Desay filter wins.
        ' Only the room-number query below uses this filter.
        If CheckBoxVerTCen.Checked = True Then
            vsertipocomida = " AND TCONOMBRE LIKE '%Cena%'"
        End If
        If CheckBoxVerTCom.Checked = True Then
            vsertipocomida = " AND TCONOMBRE LIKE '%Comida%'"
        End If
        If CheckBoxVerTDes.Checked = True Then
            vsertipocomida = " AND TCONOMBRE LIKE '%Desay%'"
        End If
        If CheckBoxVerTTodas.Checked = True Then
            vsertipocomida = ""
        End If

        ' In the default query, restaurant rows come only with a NULL state, and extras are
        ' grouped per reservation, room and product. UNION takes its column names from the first
        ' SELECT and drops duplicate rows. As a result, the extras room number lands in the
        ' RESRPAX column. Both parts must keep these 21 columns in this order, because the grid
        ' code addresses them by position.
        CadSelectHab = " SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & (ComboBoxrtcontrol.Text) & " '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and RESRTESTADO IS NULL " & (reshoy2) & "

		union 

        SELECT ARHABITACION as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & (ComboBoxrtcontrol.Text) & " '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'  " & (arhoy) & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and resestado = 0 and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359)
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,ARHABITACION,RESOBSERVAREST,ARRESERVA

		
		
		order by  RESRNOMBRECOMPLETO"


        ' This variant sums ARCANTIDAD and leaves ARHABITACION out of the GROUP BY, so a
        ' reservation's extras for several rooms collapse into one row with the total quantity.
        ' The result is ordered by RESRID instead of by name.
        If CheckBoxrtagpresv.Checked = True Then
            CadSelectHab = "SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & (ComboBoxrtcontrol.Text) & " '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and RESRTESTADO IS NULL " & (reshoy2) & "
		
       	union 

        SELECT sum(ARCANTIDAD) as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & (ComboBoxrtcontrol.Text) & " '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' " & (arhoy) & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and resestado = 0 and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359)
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,RESOBSERVAREST,ARRESERVA

        
		order by  RESRID"
        End If

        ' This query is assigned last, so it overrides both queries above. It returns only extras,
        ' joined to occupancy and reservation detail, and keeps only rows where DRESLLAVEENTREGADA
        ' is 'S'. Its first column is named ARCANTIDAD and holds the room number.
        If (Checkpornumhab.Checked = True) Then
            'SEGUN NUMERO DE HABITACION
            CadSelectHab = "SELECT DONUMHABIACION as ARCANTIDAD,DRESFECHA as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,DRESFECHA,'' as RESRHORA,'' as COMNOMBRE,'' as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join DETALLEOCUPACION on DONUMHABIACION = ARHABITACION and DOIDRESERVA = ARRESERVA  
		inner join CLIENTES on USID = DOIDCLIENTE
		inner join DETALLERESERVAS on DRESIDRESERVA = ARRESERVA   
        where ARFECHA " & (ComboBoxrtcontrol.Text) & " '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' " & (arhoy) & " " & (vsertipocomida) & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24))  
        and DRESLLAVEENTREGADA = 'S' and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359)
        group by DRESFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,DRESFECHA,ARRESERVA,DONUMHABIACION
		order by  RESRID"
        End If


        Dim Comand As SqlCommand
        Comand = New SqlCommand(CadSelectHab, Coneccion)
        Dim Databook As New SqlDataAdapter(Comand)
        Dim DataTabenRes As New DataTable

        Try
            ' The adapter sends whichever of the three query texts was chosen above. On failure,
            ' the server's message is appended to the text shown to the user.
            Databook.Fill(DataTabenRes)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las reservas" & ex.Message, MsgBoxStyle.Critical)
            Coneccion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        DataGridViewgrrt.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewgrrt.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrrt.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Binding replaces the previous result. The index-based settings that follow assume at
        ' least 21 columns; Columns(20) throws if a query returns fewer.
        DataGridViewgrrt.DataSource = DataTabenRes


        ' Depending on the query, column 0 holds either the restaurant pax or the extras room
        ' number.
        DataGridViewgrrt.Columns(0).HeaderText = "Pax"
        DataGridViewgrrt.Columns(0).Width = 35

        DataGridViewgrrt.Columns(1).HeaderText = "Salida"
        DataGridViewgrrt.Columns(1).Width = 200

        DataGridViewgrrt.Columns(2).HeaderText = "Nombre"
        DataGridViewgrrt.Columns(2).Width = 80

        DataGridViewgrrt.Columns(3).HeaderText = "Servicio"
        DataGridViewgrrt.Columns(3).Width = 50

        DataGridViewgrrt.Columns(4).HeaderText = "Tipo"
        DataGridViewgrrt.Columns(4).Width = 150

        DataGridViewgrrt.Columns(5).HeaderText = "Grupo"
        DataGridViewgrrt.Columns(5).Width = 50

        DataGridViewgrrt.Columns(6).HeaderText = "Fecha res"
        DataGridViewgrrt.Columns(6).Width = 85

        DataGridViewgrrt.Columns(7).HeaderText = "Hora"
        DataGridViewgrrt.Columns(7).Width = 60

        DataGridViewgrrt.Columns(8).HeaderText = "Comedor"
        DataGridViewgrrt.Columns(8).Width = 120

        DataGridViewgrrt.Columns(9).HeaderText = "Observación"
        DataGridViewgrrt.Columns(9).Width = 200

        DataGridViewgrrt.Columns(10).HeaderText = "Telefono"
        DataGridViewgrrt.Columns(10).Width = 70

        DataGridViewgrrt.Columns(11).HeaderText = "Usuario"
        DataGridViewgrrt.Columns(11).Width = 80

        DataGridViewgrrt.Columns(12).HeaderText = "Fecha Acc"
        DataGridViewgrrt.Columns(12).Width = 80

        ' Columns 13, 14, 16 and 18 are hidden but still read by the row loop below, through their
        ' column names.
        DataGridViewgrrt.Columns(13).Visible = False

        DataGridViewgrrt.Columns(14).Visible = False

        DataGridViewgrrt.Columns(15).HeaderText = "Resv"
        DataGridViewgrrt.Columns(15).Width = 45

        DataGridViewgrrt.Columns(16).Visible = False

        DataGridViewgrrt.Columns(17).HeaderText = "Pro"
        DataGridViewgrrt.Columns(17).Width = 35

        DataGridViewgrrt.Columns(18).Visible = False


        DataGridViewgrrt.Columns(19).HeaderText = "Mail"
        DataGridViewgrrt.Columns(19).Width = 35

        DataGridViewgrrt.Columns(20).HeaderText = "Correo"
        DataGridViewgrrt.Columns(20).Width = 200

        ' The groups query reuses this closed connection. SqlDataAdapter.Fill opens a closed
        ' connection itself and closes it again when it finishes.
        Coneccion.Close()

        DataGridViewgrrt.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' The loop rewrites cell values and styles directly on the bound rows after binding.
        For Each Fila As DataGridViewRow In DataGridViewgrrt.Rows
            If Fila.Cells("RESRTIPOCOMIDA").Value IsNot DBNull.Value Then
                ' All three queries select '' for RESPROCEDENCIA, so with them this Select reaches
                ' Case Else and every row's pro cell becomes RT.
                Select Case Fila.Cells("RESPROCEDENCIA").Value
                    Case "1"
                        Fila.Cells("pro").Value = "HS"
                    Case "2"
                        Fila.Cells("pro").Value = "BO"
                    Case "3"
                        Fila.Cells("pro").Value = "HB"
                    Case "4"
                        Fila.Cells("pro").Value = "EX"
                    Case Else
                        Fila.Cells("pro").Value = "RT"
                End Select


                ' Codes 1, 2, 3 and 10 replace the meal name. Any other value leaves the name that
                ' came from SQL.
                Select Case Fila.Cells("RESRTIPOCOMIDA").Value
                    Case "1"
                        Fila.Cells("tipocomida").Value = "Comida"
                    Case "2"
                        Fila.Cells("tipocomida").Value = "Cena"
                    Case "3"
                        Fila.Cells("tipocomida").Value = "Desayuno"
                    Case "10"
                        Fila.Cells("tipocomida").Value = "Merienda"
                End Select
            End If
            ' A rows are painted black on white, and N rows red, across the name, pax and meal
            ' cells. Restaurant rows arrive with a NULL state, which is DBNull and skips this
            ' block.
            If Fila.Cells("RESRTESTADO").Value IsNot DBNull.Value Then
                If Fila.Cells("RESRTESTADO").Value = "A" Then
                    Fila.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Black
                    Fila.Cells("RESRNOMBRECOMPLETO").Style.ForeColor = Color.White
                    Fila.Cells("RESRPAX").Style.BackColor = Color.Black
                    Fila.Cells("RESRPAX").Style.ForeColor = Color.White
                    Fila.Cells("tipocomida").Style.BackColor = Color.Black
                    Fila.Cells("tipocomida").Style.ForeColor = Color.White
                End If
                If Fila.Cells("RESRTESTADO").Value = "N" Then
                    Fila.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Red
                    Fila.Cells("RESRPAX").Style.BackColor = Color.Red
                    Fila.Cells("tipocomida").Style.BackColor = Color.Red
                End If
            End If

            ' A value of "0" marks the mail as pending in red; anything else shows ENV in green.
            If Fila.Cells("RESRENVIOCORREO").Value = "0" Then
                Fila.Cells("ENV").Style.BackColor = Color.Red
                Fila.Cells("ENV").Value = "PED"
            Else
                Fila.Cells("ENV").Style.BackColor = Color.Green
                Fila.Cells("ENV").Value = "ENV"
            End If

            ' Extras rows carry '0' and so first get the red PED. Their habitacion value is
            ' 'Extra', so this block then blanks them. In the end, only Rest rows show a mail
            ' status.
            If Fila.Cells("habitacion").Value <> "Rest" Then
                Fila.Cells("ENV").Style.BackColor = Color.White
                Fila.Cells("ENV").Value = ""
            End If
        Next


        '/////GRUPOS////


        Dim CadSelectHabtgrupos As String
            ' These totals always use the exact chosen date, ignoring the operator and the today
            ' box. Restaurant codes 11, 12 and 10 exclude cancelled "A" rows. The extras parts
            ' read categories 21 to 24. The extras SELECTs for 21, 22, 23 and 24 aggregate without
            ' GROUP BY, so each returns one row even when nothing matches, with cantidad NULL. The restaurant
            ' parts give no row on an empty day. UNION ALL keeps rows that are identical, and the
            ' ORDER BY sorts the whole result.
            CadSelectHabtgrupos = "SELECT RESRFECHARES  as DOFECHA, 'Menus Restaurante comidas' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (11) and (RESRTESTADO <> 'A' or RESRTESTADO is null)
  and RESRFECHARES = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'
  group by  RESRFECHARES,RESRTIPOCOMIDA
         
  union all

  SELECT RESRFECHARES  as DOFECHA, 'Menus Restaurante cenas' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (12) and (RESRTESTADO <> 'A' or RESRTESTADO is null)
  and RESRFECHARES = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'
  group by  RESRFECHARES,RESRTIPOCOMIDA
         
  union all

  SELECT RESRFECHARES  as DOFECHA, 'Restaurante Merienda' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (10) and (RESRTESTADO <> 'A' or RESRTESTADO is null) 
  and RESRFECHARES = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "'
  group by  RESRFECHARES,RESRTIPOCOMIDA
  
  union all

  SELECT distinct '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' as DOFECHA,'Menus previstos desayunos Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and CATID in (21) and ARHABITACION is not null
    
  union all

  SELECT distinct '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' as DOFECHA,'Menus previstos comidas Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and CATID in (22)  and ARHABITACION is not null    
    
  union all

  SELECT distinct '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' as DOFECHA,'Menus previstos cenas Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and CATID in (23)  and ARHABITACION is not null    

  union all

  SELECT distinct '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' as DOFECHA,'Menus previstos Pensión completa' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = '" & (Mid(DateTimePickergrrt.Value, 1, 10)) & "' and CATID in (24)  and ARHABITACION is not null  
  order by DOFECHA,RESGRUPO"

        Dim ComandGrupos As SqlCommand
        ' The totals query shares Coneccion with the main query. Because the connection was closed
        ' above, Fill opens it for this command and closes it afterwards.
        ComandGrupos = New SqlCommand(CadSelectHabtgrupos, Coneccion)
        Dim DatabookGrupos As New SqlDataAdapter(ComandGrupos)
        Dim DataTabenResGrupos As New DataTable

        Try
            DatabookGrupos.Fill(DataTabenResGrupos)
        Catch ex As Exception
            ' The main grid is already filled at this point. If this query fails, only the groups
            ' grid keeps its previous contents.
            MsgBox("No se ha podido recuperar las reservas de los grupos" & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        DataGridViewgrtgrupos.DataSource = DataTabenResGrupos

        ' Of the five columns, only the group label and the quantity stay visible.
        DataGridViewgrtgrupos.Columns(0).Visible = False

        DataGridViewgrtgrupos.Columns(1).HeaderText = "Grupo"
        DataGridViewgrtgrupos.Columns(1).Width = 200

        DataGridViewgrtgrupos.Columns(2).HeaderText = "Cant"
        DataGridViewgrtgrupos.Columns(2).Width = 40

        DataGridViewgrtgrupos.Columns(3).Visible = False
        DataGridViewgrtgrupos.Columns(4).Visible = False

        Coneccion.Close()

        ' With the totals query above, only the Merienda part's code 10 matches a case. Codes 11
        ' and 12 and the extras '0' keep an empty tipocomida, and that column is hidden in any
        ' case.
        For Each Fila As DataGridViewRow In DataGridViewgrtgrupos.Rows
            If Fila.Cells("RESIDTIPOCOMIDA").Value IsNot DBNull.Value Then
                Select Case Fila.Cells("RESIDTIPOCOMIDA").Value

                    Case "1"
                        Fila.Cells("tipocomida").Value = "Comida"
                    Case "2"
                        Fila.Cells("tipocomida").Value = "Cena"
                    Case "3"
                        Fila.Cells("tipocomida").Value = "Desayuno"
                    Case "6"
                        Fila.Cells("tipocomida").Value = "Pensión completa"
                    Case "7"
                        Fila.Cells("tipocomida").Value = "Media completa"
                    Case "8"
                        Fila.Cells("tipocomida").Value = "Desayuno"
                    Case "10"
                        Fila.Cells("tipocomida").Value = "Merienda"

                End Select
            End If

        Next

    End Sub

End Class
