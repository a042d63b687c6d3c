' Loads the restaurant reservation list and the daily meal totals for the date chosen on the form.
' One click handler checks the connection and the date criterion, then builds a single SQL text
' from the form's checkboxes. It fills DataGridViewgrrt, relabels that grid's columns by position
' and colours each row, then runs a second union query for DataGridViewgrtgrupos. Both queries
' bind the same ten-character date string as @fecha, and FECHALIST and Label1 get that string too.
' The checkbox blocks run in a fixed order, so when several are ticked the later block's filter or
' SQL replaces the earlier one.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing

Partial Public Class GestionReservasRest
    Inherits Form

    ''' <summary>
    ''' The handler stops early, with a message and the default cursor, when the date criterion is
    ''' empty or not one of the combo's own items, or when either query fails. The failure paths
    ''' close the connection before leaving.
    ''' </summary>
    Private Sub PictureBoxretact_Click(sender As Object, e As EventArgs) Handles PictureBoxretact.Click
        iresrestID = ""


        ' One connection serves both queries below. It is closed after the list is loaded and
        ' reused for the totals query.
        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The combo's text is placed straight into every WHERE clause between the date column and
        ' @fecha, so it acts as the comparison operator. Only exact matches with the combo's own
        ' items get past this check.
        If ComboBoxrtcontrol.Text.Trim = "" OrElse Not ComboBoxrtcontrol.Items.Contains(ComboBoxrtcontrol.Text) Then
            MsgBox("Falta poner el criterio de la busqueda de la fecha a mostrar")
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim resultadoconsultafecha = ComboBoxrtcontrol.Text.Trim

        ' Mid turns the picker's Date into a string using the current culture and keeps its first
        ' ten characters. With a dd/MM/yyyy short date this is the date part alone; the result
        ' depends on the culture's format. The same string is bound as @fecha in both queries.
        FECHALIST = Mid(DateTimePickergrrt.Value, 1, 10)
        Dim fechaConsulta As String = Mid(DateTimePickergrrt.Value, 1, 10)

        Dim cadREstaurante As String = ""
        Dim cadREstauranteex As String = ""
        Dim cadREstaurante2ex_OLD As String = ""
        Dim cadREstaurante3ex As String = ""
        ' The plain filter applies to the product Nombre in the extras queries. The ext filter
        ' applies to TCONOMBRE in the restaurant queries.
        Dim criteriotipocomida As String = ""
        Dim criteriotipocomidaext As String = ""
        ' These checks run in order and each one overwrites both filters. If Cena and Comida are
        ' both ticked, the Comida filter is kept. If Todas is ticked, both filters end up empty
        ' whatever else is ticked.
        If CheckBoxVerTCen.Checked = True Then
            criteriotipocomidaext = " AND TCONOMBRE LIKE '%Cena%'"
            criteriotipocomida = " AND NOMBRE LIKE '%Cena%'"

        End If
        If CheckBoxVerTCom.Checked = True Then
            criteriotipocomidaext = " AND TCONOMBRE LIKE '%Comida%'"
            criteriotipocomida = " AND NOMBRE LIKE '%Comida%'"

        End If
        If CheckBoxVerTDes.Checked = True Then
            criteriotipocomidaext = " AND TCONOMBRE LIKE '%Desay%'"
            criteriotipocomida = " AND NOMBRE LIKE '%Desay%'"

        End If
        If CheckBoxVerTTodas.Checked = True Then
            criteriotipocomidaext = ""
            criteriotipocomida = ""

        End If
        ' When ticked, only rows whose action date equals the chosen date are listed:
        ' RESRFECHAACCION for restaurant rows and ARFECHAACCION for extras rows. This is added on
        ' top of the criterion on the reservation or extra date.
        If CheckBoxrthoy.Checked = True Then
            cadREstaurante = " and between '" & Mid(DateTimePickergrrt.Value, 1, 10) & "' RESFECHAinicio and RESFECHAFIN"
            cadREstauranteex = " and RESRFECHAACCION = @fecha"
            cadREstaurante2ex_OLD = " and ARFECHAACCION = @fecha"
        End If

        ' The group flag is added only to the extras selects. By default only non-group
        ' reservations are listed; the checkbox switches the list to group reservations only.
        Dim sqlgrup As String = " and RESESGRUPO = 'N'"
        If CheckBoxGupCant.Checked = True Then
            sqlgrup = " and RESESGRUPO = 'S'"
        End If
        ' Exactly one SQL text is used in the end. The blocks below run in this order: hotel
        ' extras, restaurant, both, then the per-reservation variants, then the per-room list.
        ' Each ticked block replaces what earlier blocks put in sSql. If none is ticked, sSql
        ' stays empty and the Fill below goes to its Catch.
        Dim sSql As String = ""
        ' Hotel extras: each row is one room's meal product for a reservation. The filters are
        ' categories 10 and 21 to 24, a zero reservation state, ARLISTADO = 0 and no checkout.
        ' Grouping by ARHABITACION gives one row per room, and the room number fills the first
        ' column.
        If CheckBoxVerHosp.Checked Then
            sSql = " SELECT ARHABITACION as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & ComboBoxrtcontrol.Text & " @fecha  " & cadREstaurante2ex_OLD & " " & criteriotipocomida & " " & sqlgrup & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and resestado = 0 
        and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359) and RESCHECKOUT = 'N'
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,ARHABITACION,RESOBSERVAREST,ARRESERVA
				
		order by  RESRNOMBRECOMPLETO"
        End If
        ' Restaurant bookings that have no RESRTESTADO are listed. The left join keeps bookings
        ' whose meal type has no TIPOCOMIDA row, and those show a NULL service.
        If CheckBoxVerRest.Checked Then
            sSql = "SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & ComboBoxrtcontrol.Text & " @fecha and RESRTESTADO IS NULL " & cadREstauranteex & " " & criteriotipocomidaext & "
				
		order by  RESRNOMBRECOMPLETO"
        End If

        ' UNION takes its column names from the first select, so the extras rows appear under
        ' RESRPAX and RESRFECHARES. UNION also drops rows that are identical in every column, and
        ' its ORDER BY sorts the combined result by name.
        If CheckBoxVerTod.Checked Then
            sSql = "SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & ComboBoxrtcontrol.Text & " @fecha and RESRTESTADO IS NULL " & cadREstauranteex & " " & criteriotipocomidaext & "

		union 

        SELECT ARHABITACION as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & ComboBoxrtcontrol.Text & " @fecha  " & cadREstaurante2ex_OLD & " " & criteriotipocomida & " " & sqlgrup & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and resestado = 0 and ARHABITACION is not null 
        AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359) and RESCHECKOUT = 'N'
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,ARHABITACION,RESOBSERVAREST,ARRESERVA
				
		order by  RESRNOMBRECOMPLETO"

        End If
        ' Per-reservation variants replace the matching lists above and sort by RESRID. The extras
        ' selects drop ARHABITACION from the GROUP BY and sum ARCANTIDAD instead. For example,
        ' rooms 101 and 102 on one reservation with quantities 2 and 1 give one row showing 3
        ' rather than two rows showing 101 and 102.
        If CheckBoxrtagpresv.Checked = True Then

            If CheckBoxVerHosp.Checked Then
                sSql = "SELECT sum(ARCANTIDAD) as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & ComboBoxrtcontrol.Text & " @fecha " & cadREstaurante2ex_OLD & " " & criteriotipocomida & " " & sqlgrup & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) and resestado = 0 and ARHABITACION is not null 
        AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359) and RESCHECKOUT = 'N'
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,RESOBSERVAREST,ARRESERVA
		order by  RESRID"
            End If
            ' The restaurant text here differs from the plain one only in its sort by RESRID.
            If CheckBoxVerRest.Checked = True Then

                sSql = "SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & ComboBoxrtcontrol.Text & " @fecha and RESRTESTADO IS NULL " & cadREstauranteex & " " & criteriotipocomidaext & "
        order by  RESRID"
            End If

            If CheckBoxVerTod.Checked = True Then
                sSql = "SELECT RESRPAX,RESRFECHARES as RESFECHAFIN,RESRNOMBRECOMPLETO, TCONOMBRE  as tipocomida,
        'Rest' as habitacion,'' as RESGRUPO,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,RESRTELEFONO,
		EMUSUARIO,RESRFECHAACCION,'' as RESRTIPOCOMIDA,RESRTESTADO,RESRID,'' as RESPROCEDENCIA,'' as pro,RESRENVIOCORREO,'' as ENV,isnull(RESREMAIL,'') as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
        where RESRFECHARES " & ComboBoxrtcontrol.Text & " @fecha and RESRTESTADO IS NULL " & cadREstauranteex & " " & criteriotipocomidaext & "
		
       	union 

        SELECT sum(ARCANTIDAD) as ARCANTIDAD,RESFECHAFIN as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,RESOBSERVAREST as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join RESERVAS on RESID = ARRESERVA
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        where ARFECHA " & ComboBoxrtcontrol.Text & " @fecha " & cadREstaurante2ex_OLD & " " & criteriotipocomida & " " & sqlgrup & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24)) 
        and resestado = 0 and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359) and RESCHECKOUT = 'N'
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,RESFECHAFIN,RESOBSERVAREST,ARRESERVA

        
		order by  RESRID"

            End If

        End If
        ' Checked last, so it replaces any SQL chosen above. The extras are joined to
        ' DETALLEOCUPACION by room and reservation and to CLIENTES per occupant. Only rows whose
        ' key was handed over (DRESLLAVEENTREGADA = 'S') are kept, sorted by room and then name.
        ' The second column carries RESFECHAINI even though it is headed "Salida".
        If Checkpornumhab.Checked = True Then
            sSql = "SELECT DONUMHABIACION as ARCANTIDAD,RESFECHAINI as RESFECHAFIN,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 as RESRNOMBRECOMPLETO, Nombre  as tipocomida,
        'Extra' as habitacion,'' as RESGRUPO,ARFECHA,'' as RESRHORA,'' as COMNOMBRE,'' as RESROBSERVACION,'' as RESRTELEFONO,
		EMUSUARIO,max(ARFECHAACCION) as ARFECHAACCION,'' as RESRTIPOCOMIDA,'' as RESRTESTADO,ARRESERVA as RESRID,'' as RESPROCEDENCIA,'' as pro,'0' as RESRENVIOCORREO,'' as ENV,'' as RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join EMPLEADOS on AREMPLEADO = EMID
        inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		inner join DETALLEOCUPACION on DONUMHABIACION = ARHABITACION and DOIDRESERVA = ARRESERVA  
		inner join CLIENTES on USID = DOIDCLIENTE
		inner join DETALLERESERVAS on DRESIDRESERVA = ARRESERVA   
        inner join RESERVAS on resid = ARRESERVA
        where ARFECHA " & ComboBoxrtcontrol.Text & " @fecha " & cadREstaurante2ex_OLD & " " & criteriotipocomida & " " & sqlgrup & " and (IDCategoria = 10 or IDCategoria in (21,22,23,24))  
        and DRESLLAVEENTREGADA = 'S' and ARHABITACION is not null AND ARLISTADO = 0 and ARHABITACION is not null and ARTIPOPRODICTO not in (359) and RESCHECKOUT = 'N'
        group by ARFECHA ,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 , Nombre ,EMUSUARIO,ARFECHA,ARRESERVA,DONUMHABIACION,RESFECHAINI
		order by  DONUMHABIACION,USNOMBRE + ', ' + USAPELLIDO1  + ', ' + USAPELLIDO2 "
        End If
        Dim cmdex As New SqlCommand(sSql, conn)
        ' Only the date is a parameter; the operator and the filters are already part of the text.
        cmdex.Parameters.Add("@fecha", SqlDbType.VarChar, 10).Value = fechaConsulta
        Dim adaptadorex As New SqlDataAdapter(cmdex)
        Dim dtex As New DataTable
        Try
            ' Fill opens the connection if it is closed and leaves it in the state it found it.
            ' Here it is already open from the check above.
            adaptadorex.Fill(dtex)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las reservas" & ex.Message, vbCritical)
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewgrrt.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViewgrrt.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrrt.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Every query variant returns 21 columns in the same order, so the positional indexes
        ' below stay valid whichever SQL ran, even though the first and seventh column names
        ' differ between variants.
        DataGridViewgrrt.DataSource = dtex

        DataGridViewgrrt.Columns(0).HeaderText = "Pax/Hab"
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

        ' Hidden columns still hold the meal code, state, origin and mail flag that the row loop
        ' below reads by name.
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


        ' Closing here does not stop the totals query, because its Fill reopens the connection for
        ' the duration of the call.
        conn.Close()


        DataGridViewgrrt.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' Each row is relabelled and coloured from its hidden codes. Cells are read by column
        ' name, so the names produced by the query variant in use must match.
        For Each row As DataGridViewRow In DataGridViewgrrt.Rows

            ' Meal codes 1, 2, 3 and 10 become readable labels in the visible service column, and
            ' origin codes 1 to 4 become two-letter tags in the Pro column. Any other code leaves
            ' the cells as the query returned them.
            If row.Cells("RESRTIPOCOMIDA").Value IsNot System.DBNull.Value Then

                Select Case row.Cells("RESRTIPOCOMIDA").Value

                    Case "1"
                        row.Cells("tipocomida").Value = "Comida"
                    Case "2"
                        row.Cells("tipocomida").Value = "Cena"
                    Case "3"
                        row.Cells("tipocomida").Value = "Desayuno"
                    Case "10"
                        row.Cells("tipocomida").Value = "Merienda"
                End Select


                Select Case row.Cells("RESPROCEDENCIA").Value
                    Case "1"
                        row.Cells("pro").Value = "HS"
                    Case "2"
                        row.Cells("pro").Value = "BO"
                    Case "3"
                        row.Cells("pro").Value = "HB"
                    Case "4"
                        row.Cells("pro").Value = "EX"

                End Select
            End If
            ' Extras rows carry '' here, not NULL, so they pass this test and then match neither
            ' "A" nor "N". That is why RESRPAX, which is missing when the hotel-only query named
            ' the first column ARCANTIDAD, is only touched for restaurant rows.
            If row.Cells("RESRTESTADO").Value IsNot System.DBNull.Value Then

                If row.Cells("RESRTESTADO").Value = "A" Then
                    row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Black
                    row.Cells("RESRNOMBRECOMPLETO").Style.ForeColor = Color.White
                    row.Cells("RESRPAX").Style.BackColor = Color.Black
                    row.Cells("RESRPAX").Style.ForeColor = Color.White

                    row.Cells("tipocomida").Style.BackColor = Color.Black
                    row.Cells("tipocomida").Style.ForeColor = Color.White
                End If

                If row.Cells("RESRTESTADO").Value = "N" Then
                    row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Red
                    row.Cells("RESRPAX").Style.BackColor = Color.Red
                    row.Cells("tipocomida").Style.BackColor = Color.Red
                End If
            End If
            ' "0" means the mail is still pending (PED, red); any other value shows as sent (ENV,
            ' green). Extras rows carry '0' and are marked pending here, then cleared just below.
            If row.Cells("RESRENVIOCORREO").Value = "0" Then
                row.Cells("ENV").Style.BackColor = Color.Red
                row.Cells("ENV").Value = "PED"
            Else
                row.Cells("ENV").Style.BackColor = Color.Green
                row.Cells("ENV").Value = "ENV"
            End If
            ' The mail status applies only to restaurant bookings, so for every other row the Mail
            ' cell is blanked and set back to white.
            If row.Cells("habitacion").Value <> "Rest" Then
                row.Cells("ENV").Style.BackColor = Color.White
                row.Cells("ENV").Value = ""
            End If

        Next


        ' Each block returns the total for one category on the chosen date. Restaurant menus use
        ' meal codes 11, 12 and 10 and leave out state "A". Extras use categories 21 to 24, the
        ' same ones the list above allows. An extras block with no matching rows still returns one
        ' row with a NULL quantity, because its SUM has no GROUP BY.
        ' The final ORDER BY sorts the whole union by date and then group name.
        Dim sSqlgrupos As String = "SELECT RESRFECHARES  as DOFECHA, 'Menus Restaurante comidas' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (11) and (RESRTESTADO <> 'A' or RESRTESTADO is null)
  and RESRFECHARES = @fecha
  group by  RESRFECHARES,RESRTIPOCOMIDA
         
  union all

  SELECT RESRFECHARES  as DOFECHA, 'Menus Restaurante cenas' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (12) and (RESRTESTADO <> 'A' or RESRTESTADO is null)
  and RESRFECHARES = @fecha
  group by  RESRFECHARES,RESRTIPOCOMIDA
         
  union all

  SELECT RESRFECHARES  as DOFECHA, 'Restaurante Merienda' as RESGRUPO ,sum(RESRPAX) as cantidad,RESRTIPOCOMIDA as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
  where RESRTIPOCOMIDA in (10) and (RESRTESTADO <> 'A' or RESRTESTADO is null) 
  and RESRFECHARES = @fecha
  group by  RESRFECHARES,RESRTIPOCOMIDA

  union all

  SELECT distinct @fecha as DOFECHA,'Menus previstos desayunos Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = @fecha and CATID in (21)  and ARHABITACION is not null  
    
  union all

  SELECT distinct @fecha as DOFECHA,'Menus previstos comidas Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = @fecha and CATID in (22)  and ARHABITACION is not null
    
  union all

  SELECT distinct @fecha as DOFECHA,'Menus previstos cenas Extras' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = @fecha and CATID in (23)  and ARHABITACION is not null

  union all

  SELECT distinct @fecha as DOFECHA,'Menus previstos Pensión completa' as RESGRUPO,sum(ARCANTIDAD) as cantidad,'0' as RESIDTIPOCOMIDA,'' as tipocomida
  FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
  inner join TPVHOSPEDERIA.dbo.Productos on Productos.IDProducto = ARTIPOPRODICTO
  inner join TPVHOSPEDERIA.dbo.Categorias on IDCategoria = CATID
  where  ARFECHA = @fecha and CATID in (24)  and ARHABITACION is not null
  order by DOFECHA,RESGRUPO"

        ' The totals query uses the same connection and date string. Fill reopens the connection
        ' closed above.
        Dim cmdgrup As New SqlCommand(sSqlgrupos, conn)
        cmdgrup.Parameters.Add("@fecha", SqlDbType.VarChar, 10).Value = fechaConsulta
        Dim adaptadorgrup As New SqlDataAdapter(cmdgrup)
        Dim dtgrup As New DataTable
        Try
            adaptadorgrup.Fill(dtgrup)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las reservas de los grupos" & ex.Message, vbCritical)
            conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewgrtgrupos.DataSource = dtgrup
        ' Only the group name and the quantity stay visible; the date, the code and the label
        ' column are hidden.
        DataGridViewgrtgrupos.Columns(0).Visible = False
        DataGridViewgrtgrupos.Columns(1).HeaderText = "Grupo"
        DataGridViewgrtgrupos.Columns(1).Width = 200
        DataGridViewgrtgrupos.Columns(2).HeaderText = "Cant"
        DataGridViewgrtgrupos.Columns(2).Width = 40
        DataGridViewgrtgrupos.Columns(3).Visible = False
        DataGridViewgrtgrupos.Columns(4).Visible = False
        conn.Close()

        ' Shows the same ten-character date string that was used for @fecha.
        Label1.Text = Mid(DateTimePickergrrt.Value, 1, 10)

        ' The code is compared with strings through late binding, so a numeric 10 matches "10".
        ' With the totals query above, only the merienda rows get a label; codes 11 and 12 and the
        ' extras' '0' match no case. The label column is hidden in any case.
        For Each row As DataGridViewRow In DataGridViewgrtgrupos.Rows
            If row.Cells("RESIDTIPOCOMIDA").Value IsNot System.DBNull.Value Then
                Select Case row.Cells("RESIDTIPOCOMIDA").Value

                    Case "1"
                        row.Cells("tipocomida").Value = "Comida"
                    Case "2"
                        row.Cells("tipocomida").Value = "Cena"
                    Case "3"
                        row.Cells("tipocomida").Value = "Desayuno"
                    Case "6"
                        row.Cells("tipocomida").Value = "Pensión completa"
                    Case "7"
                        row.Cells("tipocomida").Value = "Media completa"
                    Case "8"
                        row.Cells("tipocomida").Value = "Desayuno"
                    Case "10"
                        row.Cells("tipocomida").Value = "Merienda"
                End Select
            End If

        Next

        ' The cursor is reset only on this success path and on the early exits above, each of
        ' which resets it as well.
        Me.Cursor = Cursors.Default


        conn.Close()

    End Sub
End Class
