' Lets a user attach extra products to the reservation held in añreserva, and remove them again.
' On load the form fills three grids from the database: the products of one starting category, the
' reservation's rooms with their guests, and the extras already recorded. It also builds one
' button per product category. Clicking a category button or changing the date reloads the product
' grid for the category kept in catselec, so that field is the state all reloads share. Adding
' inserts one extra row and one trace row for each product line with a quantity. Deleting removes
' the selected extras and also logs a trace row for each. Every handler opens its own connection
' and closes it before returning.
Imports System.ComponentModel

Public Class AñadirExtras
    Dim elboton
    ''' <summary>
    ''' Starts as "10", the same category the load query hard-codes, so a date change or the reload
    ''' after adding targets that category until a category button is clicked.
    ''' </summary>
    Dim catselec = "10"
    Private Sub AñadirExtras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the reservation number that every query and insert on this form filters by or
        ' writes.
        Labelnumresañ.Text = añreserva
        Dim Conecta As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Conecta.Open()
        ' If the connection is not open, the handler shows a message and stops, so none of the
        ' grids get filled.
        If Conecta.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        'Productos
        Dim buscaprod As New SqlClient.SqlCommand("SELECT IDProducto as codigo,Nombre,Precio, 0 as Cant, '' as Observación,IVA           
        FROM [TPVHOSPEDERIA].[dbo].[Productos]
        where EnUso = 1 and IDCategoria = '10'
        order by Nombre", Conecta)
        ' The literal columns "0 as Cant" and "'' as Observación" give the user empty cells to
        ' type a quantity and a note into. The add handler later reads these cells by name.
        Dim adaptaP As New SqlClient.SqlDataAdapter(buscaprod)
        Dim ds2 As New DataTable
        buscaprod.CommandTimeout = 100
        Try
            adaptaP.Fill(ds2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los productos" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        ' Column order codigo, Nombre, Precio, Cant, Observación, IVA is what the index-based
        ' formatting below relies on; the same block is repeated after every product reload.
        DataGridViewaprod.DataSource = ds2
        ' Columns 0 (codigo) and 5 (IVA) are only hidden, not removed, because the add handler
        ' reads both by name from each row.
        DataGridViewaprod.Columns.Item(0).Visible = False
        DataGridViewaprod.Columns.Item(1).HeaderText = "Producto"
        DataGridViewaprod.Columns.Item(1).Width = 150
        DataGridViewaprod.Columns.Item(2).HeaderText = "Precio"
        DataGridViewaprod.Columns.Item(2).Width = 60
        DataGridViewaprod.Columns.Item(3).HeaderText = "Cant"
        DataGridViewaprod.Columns.Item(3).Width = 35
        DataGridViewaprod.Columns.Item(4).HeaderText = "Observación"
        DataGridViewaprod.Columns.Item(4).Width = 200
        DataGridViewaprod.Columns.Item(5).Visible = False
        '-------------------------------------------------

        '----------------Habitaciones---------
        Dim numcli As New SqlClient.SqlCommand("SELECT distinct  DOIDCLIENTE,isnull(DRESLLAVEENTREGADA,'N') as DRESLLAVEENTREGADA ,DONUMHABIACION ,usdni,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
       ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS  
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
        left join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION
        where DOIDRESERVA = @reserva
        --group by DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DOIDCLIENTE,USNOMBRE,USAPELLIDO1,USAPELLIDO2,usdni


        union all
              SELECT distinct 0 as  DOIDCLIENTE,isnull(DRESLLAVEENTREGADA,'N') as DRESLLAVEENTREGADA ,DRESHABITACION as DONUMHABIACION ,
              '' as usdni,'' as nombre 
              ,CHNOMBRE,DRESIDRESERVA as DOIDRESERVA,0 as DOID,'' as DOFECHA,1 as DODIAS       
              FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS      
              inner join HABITACIONES on DRESHABITACION = HANUMEROHAB    
              inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID    
              where DRESIDRESERVA = @reserva and DRESHABITACION not in (SELECT distinct  DONUMHABIACION
              FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION      
              inner join CLIENTES on DOIDCLIENTE = USID   
              inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB    
              inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID    
              left join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION    
              where DOIDRESERVA = @reserva )
        order by DONUMHABIACION", Conecta)
        ' The union returns two sets of rows. The first is every room in the reservation that has
        ' occupancy rows, with its guest. The second is each reserved room with no occupancy row,
        ' using placeholders: client 0, empty DNI and name, DODIAS 1. The key flag defaults to 'N'
        ' when missing. The one @reserva value binds all three places it appears.
        numcli.Parameters.AddWithValue("@reserva", añreserva)
        Dim adaptacli As New SqlClient.SqlDataAdapter(numcli)
        Dim ds As New DataTable
        numcli.CommandTimeout = 100
        Try
            adaptacli.Fill(ds)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        Try
            DataGridViewgrahab.DataSource = ds
            ' Column 2 is DONUMHABIACION, the room number that the add handler reads by name from
            ' the selected rows; columns 5 to 9 stay in the table but are hidden.
            DataGridViewgrahab.Columns.Item(0).Visible = False
            DataGridViewgrahab.Columns.Item(1).HeaderText = "LL"
            DataGridViewgrahab.Columns.Item(1).Width = 30
            DataGridViewgrahab.Columns.Item(2).HeaderText = "Habit"
            DataGridViewgrahab.Columns.Item(2).Width = 50
            DataGridViewgrahab.Columns.Item(3).HeaderText = "DNI"
            DataGridViewgrahab.Columns.Item(3).Width = 85
            DataGridViewgrahab.Columns.Item(4).HeaderText = "Huésped"
            DataGridViewgrahab.Columns.Item(4).Width = 200
            DataGridViewgrahab.Columns.Item(5).Visible = False
            DataGridViewgrahab.Columns.Item(6).Visible = False
            DataGridViewgrahab.Columns.Item(7).Visible = False
            DataGridViewgrahab.Columns.Item(8).Visible = False
            DataGridViewgrahab.Columns.Item(9).Visible = False
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        '------------------------------

        '-----------Categorias prod-----

        FlowLayoutPanelprod.Controls.Clear()
        ' Leaves out a fixed list of category ids and any category with CATEXTRA set, so only
        ' those categories get a button.
        Dim categorias As New SqlClient.SqlCommand("SELECT * FROM [TPVHOSPEDERIA].[dbo].[Categorias] where catid not in (9,8,11,24) AND CATEXTRA = 0 order by CATNombre", Conecta)
        Dim adaptacateg As New SqlClient.SqlDataAdapter(categorias)
        Dim ds4 As New DataTable
        categorias.CommandTimeout = 100
        Try
            adaptacateg.Fill(ds4)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las categorias disponibles", vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        For i As Integer = 0 To ds4.Rows.Count - 1
            Dim boton As New Button
            boton.TextAlign = ContentAlignment.MiddleCenter
            boton.Font = New Font("Segoe UI", 12)
            boton.ForeColor = Color.Black
            boton.Text = Convert.ToString(ds4.Rows(i).Item("CATNombre"))
            ' The button's Name holds the CATID. The click handler passes that Name directly as
            ' the @categoria parameter, so it must stay the raw id.
            boton.Name = Convert.ToString(ds4.Rows(i).Item("CATID"))
            boton.BackColor = Color.Transparent
            boton.AutoSize = True
            boton.FlatStyle = FlatStyle.Standard
            boton.BackgroundImageLayout = ImageLayout.Zoom
            elboton = Convert.ToString(ds4.Rows(i).Item("CATID"))
            ' All category buttons share one handler, which is also wired to the panel's own Click
            ' through Handles.
            AddHandler boton.Click, AddressOf ButtonPaneltra_Click
            FlowLayoutPanelprod.Controls.Add(boton)
        Next
        '---------------------------------------------------------------------------------------

        '-------------------productos añadidos------------------------
        Dim Prodañ As New SqlClient.SqlCommand("select ARHABITACION as Habit,Nombre,ARCANTIDAD as Cant,ARPRECIO as Precio,ARFECHA as Fecha,AROBSERVACION as Observación ,ARID as Codigo          
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where ARRESERVA = @reserva and ARPREFACTURADA < 3 and ARHABITACION is not null
        order by Nombre", Conecta)
        ' Only extras with a room set and ARPREFACTURADA below 3 are listed. The Codigo column
        ' (ARID) is the key the delete handler removes by.
        Prodañ.Parameters.AddWithValue("@reserva", añreserva)

        Dim adaptaProdañ As New SqlClient.SqlDataAdapter(Prodañ)
        Dim dsProdañ As New DataTable
        Prodañ.CommandTimeout = 100
        Try
            adaptaProdañ.Fill(dsProdañ)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los productos añadidos", vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        ' Columns are generated from the aliases. The delete handler reads Codigo, Habit, Nombre
        ' and Cant by name, and the add handler reads Nombre.
        DataGridViewprodaña.DataSource = dsProdañ

        Conecta.Close()
    End Sub
    ''' <summary>
    ''' sendert is used late-bound, so .name resolves at run time to the clicked control's Name.
    ''' </summary>
    Private Sub ButtonPaneltra_Click(ByVal sendert As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanelprod.Click

        ' A click on the panel background arrives with the panel itself as sender. Its name is not
        ' a category id, so it is ignored.
        If sendert.name = "FlowLayoutPanelprod" Then Exit Sub
        ' Remembered so the date handler and the reload after adding show the same category.
        catselec = sendert.name
        Dim Conecta As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Conecta.Open()
        If Conecta.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        Dim buscaprod As New SqlClient.SqlCommand("SELECT IDProducto as codigo,Nombre,Precio, 0 as Cant , '' as Observación,IVA        
        FROM [TPVHOSPEDERIA].[dbo].[Productos]
        where EnUso = 1 and IDCategoria = @categoria
        order by Nombre", Conecta)
        ' The button's Name, for example the CATID string of the clicked category, selects the
        ' products with that IDCategoria.
        buscaprod.Parameters.AddWithValue("@categoria", sendert.name)
        Dim adaptaP As New SqlClient.SqlDataAdapter(buscaprod)
        Dim ds2 As New DataTable
        buscaprod.CommandTimeout = 100
        Try
            adaptaP.Fill(ds2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las categorias disponibles", vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        ' Replacing the data source drops any quantities typed for the previous category, because
        ' every query starts Cant at 0. Only products from the category on screen can be added in
        ' one go.
        DataGridViewaprod.DataSource = ds2
        DataGridViewaprod.Columns.Item(0).Visible = False
        DataGridViewaprod.Columns.Item(1).HeaderText = "Producto"
        DataGridViewaprod.Columns.Item(1).Width = 150
        DataGridViewaprod.Columns.Item(2).HeaderText = "Precio"
        DataGridViewaprod.Columns.Item(2).Width = 60
        DataGridViewaprod.Columns.Item(3).HeaderText = "Cant"
        DataGridViewaprod.Columns.Item(3).Width = 35
        DataGridViewaprod.Columns.Item(4).HeaderText = "Observación"
        DataGridViewaprod.Columns.Item(4).Width = 200
        DataGridViewaprod.Columns.Item(5).Visible = False
        Conecta.Close()
    End Sub
    ''' <summary>
    ''' Switches between charging a room and charging the reservation directly. When checked, the
    ''' room panel is hidden and the add handler skips the room checks. The inner Visible tests only
    ''' change the panel and label when the state actually differs.
    ''' </summary>
    Private Sub CheckBoxnrprecerrMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrprecerrMR.CheckedChanged
        If CheckBoxnrprecerrMR.Checked = False Then
            If Panelañhab.Visible = False Then
                Panelañhab.Visible = True
                Labelinfo.Text = "Productos añadidos a una habitación de la reserva"
            End If
        Else
            If Panelañhab.Visible = True Then
                Panelañhab.Visible = False
                Labelinfo.Text = "Productos añadidos directamente a la reserva"
            End If
        End If
    End Sub
    Private Sub AñadirExtras_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Me.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The add flow runs in this order: count the product lines to add, check the room choice,
    ''' confirm with the user, check the date against the reservation, insert, then reload both
    ''' grids.
    ''' </summary>
    Private Sub PictureBoxañañ_Click(sender As Object, e As EventArgs) Handles PictureBoxañañ.Click
        Dim cantidad = 0 'Contador de lineas
        Dim cantidadhab = 0 'contador de lineas de habitaciones seleccionadas
        Dim cantAdd = 0
        Dim cambiarhabitacion = "0"
        Dim seleccporhuesp = ""
        For Each fila As DataGridViewRow In DataGridViewaprod.Rows
            ' The trimmed cell text is compared as a number. "3" counts, while "0" and "1000" do
            ' not, so only quantities strictly between 0 and 1000 are taken.
            If (Trim(fila.Cells("Cant").Value)) > 0 And (Trim(fila.Cells("Cant").Value)) < 1000 Then
                cantidad = cantidad + 1
            End If
        Next
        ' The same message covers both cases: no quantity entered, and every entered quantity at
        ' or above 1000.
        If cantidad = 0 Then
            MsgBox("No hay productos para añadir o la cantidad no puede ser superior a 1000", vbOKOnly)
        Else
            'huespedes
            If CheckBoxnrprecerrMR.Checked = False Then
                ' Only the last selected row's room survives the loop, so selecting several rooms
                ' charges just one of them. cantidadhab counts the selected rows.
                For Each fila As DataGridViewRow In DataGridViewgrahab.SelectedRows()
                    cambiarhabitacion = Trim(fila.Cells("DONUMHABIACION").Value)
                    cantidadhab = cantidadhab + 1
                Next
                ' With no room selected, the handler keeps the Nombre of the last row in the
                ' added-extras grid. It continues only if that name is "Ocupación Salón". An empty
                ' grid leaves the name "", so the add is refused.
                If cantidadhab = 0 Then
                    For Each fila2 As DataGridViewRow In DataGridViewprodaña.Rows
                        seleccporhuesp = Trim(fila2.Cells("Nombre").Value)
                    Next
                    'pone una habitación en productos añadidos en el grid productos añadidos
                    If seleccporhuesp <> "Ocupación Salón" Then
                        MsgBox("No has seleccionado a que habitación se le va a cargar", vbOKOnly)
                        Exit Sub
                    Else
                        cantAdd = 1
                    End If
                End If
            End If
            '-------------------------------------
            Dim res As MsgBoxResult = MsgBox("Seguro que quieres añadir a la reserva " & añreserva & " estos productos (" & cantidad & ")?", vbYesNo, "¿Añadir?")
            ' The count shown is the number of product lines, not total units. Two lines with Cant
            ' 3 and 1 show (2).
            If res = vbNo Then
                MsgBox("Operación Cancelada", vbOKOnly)
                Exit Sub
            Else

                Dim Conecta As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
                Conecta.Open()
                If Conecta.State = ConnectionState.Open Then
                Else
                    MsgBox("No se ha podido conectar al servidor", vbCritical)
                    Exit Sub
                End If
                '--Mirar si la fecha pertenece a la reserva
                Dim numcli4 As New SqlClient.SqlCommand("SELECT * from reservas where resid = @reserva and @fecha between RESFECHAINI and RESFECHAFIN", Conecta)
                ' Mid takes the first ten characters of the picker value's string form, so a value
                ' shown as "dd/MM/yyyy hh:mm:ss" becomes just its date part before the range
                ' check.
                numcli4.Parameters.AddWithValue("@reserva", añreserva)
                numcli4.Parameters.AddWithValue("@fecha", Mid(DateTimePickerañfech.Value, 1, 10))
                Dim adaptacli4 As New SqlClient.SqlDataAdapter(numcli4)
                Dim ds8 As New DataTable
                numcli4.CommandTimeout = 100
                Try
                    adaptacli4.Fill(ds8)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar las fechas de la reserva", vbCritical)
                    Cursor = Cursors.Default
                    Conecta.Close()
                    Exit Sub
                End Try
                ' No matching row means the date falls outside RESFECHAINI to RESFECHAFIN. The
                ' user can still go ahead after a second confirmation.
                If ds8.Rows.Count = 0 Then
                    Dim imagen As MsgBoxResult = MsgBox("La fecha no esta dentro de la reserva, seguro que quieres poner esa fecha?", vbYesNo, "¿Con esta fecha?")
                    If imagen = vbNo Then
                        MsgBox("Operación Cancelada", vbOKOnly)
                        Conecta.Close()
                        Exit Sub
                    End If
                End If
                '------------------------------------------------
                Dim fila7 As Integer = 0
                ' With nothing selected the room is "0". This covers the "Ocupación Salón" case,
                ' and also reservation mode, where the loop below does not run.
                If DataGridViewgrahab.SelectedRows.Count = 0 Then cambiarhabitacion = "0"
                ' The room is read again from the selection only in room mode. In reservation mode
                ' it stays "0" even if rows are selected.
                If CheckBoxnrprecerrMR.Checked = False Then
                    For Each fila3 As DataGridViewRow In DataGridViewgrahab.SelectedRows()
                        cambiarhabitacion = Trim(fila3.Cells("DONUMHABIACION").Value)
                    Next
                End If
                ' Lines are written one at a time, each as an extra row followed by a trace row.
                ' If any insert fails the handler exits, and the rows already written remain.
                For Each fila As DataGridViewRow In DataGridViewaprod.Rows
                    If (Trim(fila.Cells("Cant").Value)) > 0 And (Trim(fila.Cells("Cant").Value)) < 1000 Then
                        Dim codigo = Trim(fila.Cells("codigo").Value)
                        ' Precio is taken as shown in the grid. A weekend price loaded by the date
                        ' handler is therefore the price that gets stored.
                        Dim precio As Decimal = fila.Cells("Precio").Value
                        Dim observación = Trim(fila.Cells("Observación").Value)
                        Dim cant = Trim(fila.Cells("cant").Value)
                        ' The extra's date is stored as dd/MM/yyyy text, while the action
                        ' timestamp below uses CStr(Now) in the current culture's format.
                        Dim fecha = DateTimePickerañfech.Value.ToString("dd/MM/yyyy")

                        Dim iva = Trim(fila.Cells("iva").Value)
                        Dim pronombre = Trim(fila.Cells("nombre").Value)
                        Dim buscaprod As New SqlClient.SqlCommand("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,AROBSERVACION,ARIVA)
                    values (@reserva,@habitacion,@codigo,@cant,@param4,@fecha,@empleado,@fechaaccion,@observacion,@iva)", Conecta)
                        '--Insert en Trazas-------------
                        Dim adaptaP As New SqlClient.SqlDataAdapter(buscaprod)
                        Dim ds2 As New DataTable
                        buscaprod.CommandTimeout = 100
                        Try
                            buscaprod.Parameters.AddWithValue("@param4", precio)
                            buscaprod.Parameters.AddWithValue("@reserva", añreserva)
                            buscaprod.Parameters.AddWithValue("@habitacion", cambiarhabitacion)
                            buscaprod.Parameters.AddWithValue("@codigo", codigo)
                            buscaprod.Parameters.AddWithValue("@cant", cant)
                            buscaprod.Parameters.AddWithValue("@fecha", fecha)
                            ' The extra records IDEmpleado, while the trace row below records
                            ' UsuarioActivo.
                            buscaprod.Parameters.AddWithValue("@empleado", IDEmpleado)
                            buscaprod.Parameters.AddWithValue("@fechaaccion", CStr(DateTime.Now))
                            buscaprod.Parameters.AddWithValue("@observacion", observación)
                            buscaprod.Parameters.AddWithValue("@iva", iva)
                            ' Fill is used here only to execute the insert; the DataTable receives
                            ' no rows.
                            adaptaP.Fill(ds2)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir", vbCritical)
                            Cursor = Cursors.Default
                            Conecta.Close()
                            Exit Sub
                        End Try
                        ' Uses the same fixed action id 17 as the trace written by the delete
                        ' handler.
                        buscaprod = New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@reserva,17,
                        @observacion,@habitacion)", Conecta)
                        buscaprod.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
                        buscaprod.Parameters.AddWithValue("@empleado", UsuarioActivo)
                        buscaprod.Parameters.AddWithValue("@reserva", añreserva)
                        ' Cant 2 on room 104 gives "Añadido extra: 2 - " followed by the product
                        ' name and " - 104".
                        buscaprod.Parameters.AddWithValue("@observacion", "Añadido extra: " & cant & " - " & pronombre & " - " & cambiarhabitacion)
                        buscaprod.Parameters.AddWithValue("@habitacion", cambiarhabitacion)
                        Dim adaptaP2 As New SqlClient.SqlDataAdapter(buscaprod)
                        Dim ds3 As New DataTable
                        buscaprod.CommandTimeout = 100
                        Try
                            adaptaP2.Fill(ds3)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
                            Cursor = Cursors.Default
                            Conecta.Close()
                            Exit Sub
                        End Try
                    End If
                Next
                ' Reloading the products resets every Cant to 0, so pressing add again does not
                ' insert the same lines twice. This query uses the plain Precio column whatever
                ' date is picked.
                Dim buscaprodañañ As New SqlClient.SqlCommand("SELECT IDProducto as codigo,Nombre,Precio, 0 as Cant , '' as Observación,iva        
        FROM [TPVHOSPEDERIA].[dbo].[Productos]
        where EnUso = 1 and IDCategoria = @categoria
        order by Nombre", Conecta)
                buscaprodañañ.Parameters.AddWithValue("@categoria", catselec)

                Dim adaptaPañañañ As New SqlClient.SqlDataAdapter(buscaprodañañ)
                Dim ds2ñañañ As New DataTable
                buscaprodañañ.CommandTimeout = 100
                Try
                    adaptaPañañañ.Fill(ds2ñañañ)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener productos disponibles", vbCritical)
                    Cursor = Cursors.Default
                    Conecta.Close()
                    Exit Sub
                End Try
                DataGridViewaprod.DataSource = ds2ñañañ
                DataGridViewaprod.Columns.Item(0).Visible = False
                DataGridViewaprod.Columns.Item(1).HeaderText = "Producto"
                DataGridViewaprod.Columns.Item(1).Width = 150
                DataGridViewaprod.Columns.Item(2).HeaderText = "Precio"
                DataGridViewaprod.Columns.Item(2).Width = 60
                DataGridViewaprod.Columns.Item(3).HeaderText = "Cant"
                DataGridViewaprod.Columns.Item(3).Width = 35
                DataGridViewaprod.Columns.Item(4).HeaderText = "Observación"
                DataGridViewaprod.Columns.Item(4).Width = 200
                DataGridViewaprod.Columns.Item(5).Visible = False

                '-------------------productos añadidos------------------------


                Dim Prodañañ As New SqlClient.SqlCommand("select ARHABITACION as Habit,Nombre,ARCANTIDAD as Cant,ARPRECIO as Precio,ARFECHA as Fecha,AROBSERVACION as Observación,ARID as Codigo        
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where ARRESERVA = @reserva and ARPREFACTURADA < 3 and ARHABITACION is not null
        order by Nombre", Conecta)
                ' Refreshes the added-extras list so the new rows appear, using the same filter as
                ' the load.
                Prodañañ.Parameters.AddWithValue("@reserva", añreserva)


                Dim adaptaProdañañ As New SqlClient.SqlDataAdapter(Prodañañ)
                Dim ds53 As New DataTable
                Prodañañ.CommandTimeout = 100
                Try
                    adaptaProdañañ.Fill(ds53)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los productos añadidos", vbCritical)
                    Cursor = Cursors.Default
                    Conecta.Close()
                    Exit Sub
                End Try
                DataGridViewprodaña.DataSource = ds53

                Conecta.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes every selected extra, writing one trace row after each delete, then refreshes the
    ''' list.
    ''' </summary>
    Private Sub PictureBoxañel_Click(sender As Object, e As EventArgs) Handles PictureBoxañel.Click
        Dim fila = 0
        ' Only fully selected rows count, so a plain cell selection is reported as "nothing
        ' selected".
        For Each fila2 As DataGridViewRow In DataGridViewprodaña.SelectedRows()
            fila = fila + 1
        Next
        If fila = 0 Then
            MsgBox("No se ha seleccionado nada", vbCritical)
            Exit Sub
        Else
            Dim Conecta As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
            Conecta.Open()
            If Conecta.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", vbCritical)
                Exit Sub
            End If
            ' Each row is deleted by its ARID, read from the hidden Codigo column. If a step fails
            ' the handler exits, and rows already deleted and logged stay that way.
            For Each selec As DataGridViewRow In DataGridViewprodaña.SelectedRows
                Dim codigo = Trim(selec.Cells("Codigo").Value)

                Dim buscaprodañel As New SqlClient.SqlCommand("delete from EXTRASRESERVA where arid = @codigo", Conecta)
                buscaprodañel.Parameters.AddWithValue("@codigo", codigo)

                Dim adaptaPañel As New SqlClient.SqlDataAdapter(buscaprodañel)
                Dim ds2ñel As New DataTable
                buscaprodañel.CommandTimeout = 100
                Try
                    adaptaPañel.Fill(ds2ñel)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar el extra " & catselec & "", vbCritical)
                    Cursor = Cursors.Default
                    Conecta.Close()
                    Exit Sub
                End Try
                Dim cambiarhabitacion = "0"

                ' If Habit is DBNull, the room logged stays "0"; otherwise the trimmed room number
                ' is used.
                If selec.Cells("Habit").Value IsNot DBNull.Value Then cambiarhabitacion = Trim(selec.Cells("Habit").Value)

                Dim pronombre = Trim(selec.Cells("Nombre").Value)
                Dim cant = Trim(selec.Cells("Cant").Value)
                '--Insert en Trazas-------------
                Dim buscaprod As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@reserva,17,
                        @observacion,@habitacion)", Conecta)
                buscaprod.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
                buscaprod.Parameters.AddWithValue("@empleado", UsuarioActivo)
                buscaprod.Parameters.AddWithValue("@reserva", añreserva)
                ' Cant 1 on room 104 logs "Eliminado extra: 1 - " followed by the product name and
                ' " - Habt. 104".
                buscaprod.Parameters.AddWithValue("@observacion", "Eliminado extra: " & cant & " - " & pronombre & " - Habt. " & cambiarhabitacion)
                buscaprod.Parameters.AddWithValue("@habitacion", cambiarhabitacion)
                Dim adaptaP As New SqlClient.SqlDataAdapter(buscaprod)
                Dim ds2 As New DataTable
                buscaprod.CommandTimeout = 100
                Try
                    adaptaP.Fill(ds2)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Conecta.Close()
                    Exit Sub
                End Try
            Next

            '-------------------productos añadidos------------------------
            Dim Prodañel As New SqlClient.SqlCommand("select ARHABITACION as Habit,Nombre,ARCANTIDAD as Cant,ARPRECIO as Precio,ARFECHA as Fecha,AROBSERVACION as Observación,ARID as Codigo        
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where ARRESERVA = @reserva and ARPREFACTURADA < 3 and ARHABITACION is not null
        order by Nombre", Conecta)
            Prodañel.Parameters.AddWithValue("@reserva", añreserva)
            Dim adaptaProdañel As New SqlClient.SqlDataAdapter(Prodañel)
            Dim ds5a As New DataTable
            Prodañel.CommandTimeout = 100
            Try
                adaptaProdañel.Fill(ds5a)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los productos añadidos", vbCritical)
                Cursor = Cursors.Default
                Conecta.Close()
                Exit Sub
            End Try
            DataGridViewprodaña.DataSource = ds5a

            Conecta.Close()
        End If
    End Sub
    ''' <summary>
    ''' Removes the button whose text is "Añadir Extras" from the main form's FlowLayoutBotones
    ''' before closing this form.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        'Botón salir---------
        For Each ctl As Control In My.Forms.Principal.FlowLayoutBotones.Controls
            If ctl.Text = "Añadir Extras" Then
                ctl.Dispose()
            End If
        Next

        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the current category's products with the price for the chosen day. Only this handler
    ''' applies weekend pricing; a category click and the reload after adding use Precio.
    ''' </summary>
    Private Sub DateTimePickerañfech_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerañfech.ValueChanged
        Dim contador = 0
        Dim Conecta As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Conecta.Open()
        If Conecta.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' With vbSunday as the first day, Weekday returns 1 for Sunday and 7 for Saturday. Those
        ' are the two cases that switch the price column.
        Dim d = Weekday(CDate(Mid(DateTimePickerañfech.Value, 1, 10)), vbSunday)
        Dim numcli77 As SqlClient.SqlCommand
        Dim adaptacli77 As SqlClient.SqlDataAdapter
        Dim ds777 As DataTable

        Dim cadfin = ""
        Select Case d
            Case "7"
                ' On weekends FinDeSemana is used, falling back to Precio when it is null.
                ' Aliasing it as Precio keeps the column order and the name the add handler reads.
                cadfin = ",isnull(FinDeSemana,Precio) as Precio"
            Case "1"
                cadfin = ",isnull(FinDeSemana,Precio) as Precio"
            Case Else
                cadfin = ",Precio"
        End Select
        '--------PRODUCTOS--------
        numcli77 = New SqlClient.SqlCommand("SELECT IDProducto as codigo,Nombre" & cadfin & ", 0 as Cant, '' as Observación,IVA           
        FROM [TPVHOSPEDERIA].[dbo].[Productos]
        where EnUso = 1 and IDCategoria = @categoria
        order by Nombre", Conecta)
        ' Uses catselec, so before any category button is clicked this reloads category "10", the
        ' one shown at load.
        numcli77.Parameters.AddWithValue("@categoria", catselec)
        adaptacli77 = New SqlClient.SqlDataAdapter(numcli77)
        ds777 = New DataTable
        numcli77.CommandTimeout = 100
        Try
            adaptacli77.Fill(ds777)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los productos" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Conecta.Close()
            Exit Sub
        End Try
        DataGridViewaprod.DataSource = ds777
        DataGridViewaprod.Columns.Item(0).Visible = False
        DataGridViewaprod.Columns.Item(1).HeaderText = "Producto"
        DataGridViewaprod.Columns.Item(1).Width = 150
        DataGridViewaprod.Columns.Item(2).HeaderText = "Precio"
        DataGridViewaprod.Columns.Item(2).Width = 60
        DataGridViewaprod.Columns.Item(3).HeaderText = "Cant"
        DataGridViewaprod.Columns.Item(3).Width = 35
        DataGridViewaprod.Columns.Item(4).HeaderText = "Observación"
        DataGridViewaprod.Columns.Item(4).Width = 200
        DataGridViewaprod.Columns.Item(5).Visible = False
        Conecta.Close()
    End Sub
End Class
