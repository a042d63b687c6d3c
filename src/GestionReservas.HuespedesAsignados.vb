' Shows the guests assigned to each room of a reservation. The reservations grid drives a detail
' grid that lists each room of the selected reservation with its guest, its key-delivered flag and
' its price. Loading the form, pressing Enter or clicking the refresh picture box reloads the list
' through RellenaDatos and PintaReservas. A row-header click calls RELLEDAdETALLES, which fills
' the observation boxes and the detail grid. The assign picture box sets rridreserva and the ah*
' variables, opens AgregarHuespedes, then rebuilds the detail grid. Both detail queries return
' columns in a fixed order, and the grid is formatted by column position, so the SELECT lists and
' the indices must change together.
Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports whether a form whose Name equals vsNombre is open, looking through
    ''' Application.OpenForms.
    ''' </summary>
    Public Function VerFormAbierto(vsNombre As String) As Boolean

        ' SingleOrDefault returns Nothing when no form matches, but it throws when two open forms
        ' share the name, so this only suits forms that are opened once.
        Dim Formulario = System.Windows.Forms.Application.OpenForms.OfType(Of Form)().Where(Function(os) os.Name = vsNombre).SingleOrDefault()

        If Formulario Is Nothing = True Then
            Return False
        Else

            Return True

        End If

    End Function

    ''' <summary>
    ''' On load, the reservation list is filled and painted before the search box is cleared.
    ''' </summary>
    Private Sub GestionReservas_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        RellenaDatos()
        DataGridViewgrreservas.Refresh()
        PintaReservas()
        TextBoxNomBus.Text = ""
        ' KeyPreview lets the form's KeyDown handler see Enter even while a child control, such as
        ' the search box, has focus.
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Enter reruns the same reload as the refresh picture box.
    ''' </summary>
    Private Sub GestionReservas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from also acting in the focused control, for
            ' example moving the grid to the next row.
            e.SuppressKeyPress = True
            RellenaDatos()
            PintaReservas()
        End If
    End Sub

    ''' <summary>
    ''' Opens the guest-assignment dialog for the one selected reservation, then reloads that
    ''' reservation's detail grid.
    ''' </summary>
    Private Sub PictureBoxgrasig_Click(sender As Object, e As EventArgs) Handles PictureBoxgrasig.Click
        ' contador counts the selected rows, and ckin keeps the check-out flag of the last row it
        ' reads.
        Dim contador As Integer = 0
        Dim ckin As String = "N"
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            rridreserva = Trim(row.Cells("resid").Value)
            ckin = Trim(row.Cells("RESCHECKOUT").Value)
            contador += 1


        Next

        ' Both zero and several selected rows are rejected, so the loop below runs exactly once.
        If contador <> 1 Then
            MsgBox("Seleccione una reserva (solo una)")
            Exit Sub
        End If
        ' A reservation that is already checked out shows a warning, but it can still be changed
        ' if the user types the code kept in My.Settings.CodigoModificacion; a wrong or empty
        ' answer (Cancel) ends here.
        If ckin = "S" Then
            MsgBox("Reserva ya con check out, no se puede añadir nada")
            Dim pin As String = InputBox("Escribe el codigo de modificación")
            If pin <> My.Settings.CodigoModificacion Then
                Exit Sub
            End If
        End If


        ' One connection is opened here and used for the detail query after the dialog closes.
        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' The row's dates, pax and id are copied into variables before the dialog opens, because
        ' AgregarHuespedes is shown through its default instance and takes no arguments.
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows

            ahidreserva = Trim(row.Cells("RESID").Value)
            ahfechaini = Trim(row.Cells("RESFECHAINI").Value)
            ahfechafin = Trim(row.Cells("RESFECHAFIN").Value)
            ahfechafin2 = Trim(row.Cells("RESFECHAFIN2").Value)
            ahPAX = Trim(row.Cells("RESPAX").Value)

            ' DateDiff with "d" counts calendar-day boundaries, so a stay from the 1st to the 4th
            ' gives 3 days.
            ahLosDias = DateDiff("d", ahfechaini, ahfechafin)

            rridreserva = Trim(row.Cells("RESID").Value)
            ' ShowDialog blocks until the dialog closes, so the detail query below sees the guests
            ' it saved.
            AgregarHuespedes.ShowDialog()


            ' Filtroreserva takes the id of the last selected row; with exactly one row selected,
            ' it is the same reservation.
            Dim Filtroreserva = ""
            For Each row2 As DataGridViewRow In DataGridViewgrreservas.SelectedRows

                Filtroreserva = Trim(row2.Cells("RESID").Value)

            Next

            ' The first part lists occupancy rows that have a guest, with the key flag and price
            ' taken from the matching reserved room (NULL when none matches). The second part
            ' lists reserved rooms with no occupancy row, with blank guest columns and a key flag
            ' that defaults to 'N'. The rows are sorted by room number cast to int.
            Dim sqldespliegue As String = "SELECT distinct  DOIDCLIENTE,DRESLLAVEENTREGADA ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,usdni,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
       ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESPRECIO 
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
        left join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION
        where DOIDRESERVA = @reserva
        --group by DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DOIDCLIENTE,USNOMBRE,USAPELLIDO1,USAPELLIDO2,usdni
		union all

		SELECT distinct  '' as DOIDCLIENTE,max(isnull(DRESLLAVEENTREGADA,'N')) as DRESLLAVEENTREGADA,try_CAST(DRESHABITACION AS INT) as DONUMHABIACION ,'' as usdni,'' as nombre
        , CHNOMBRE,DRESIDRESERVA,'' as DOID,'' as DOFECHA,'' as DODIAS ,DRESPRECIO  
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
        where DRESIDRESERVA = @reserva
        and DRESHABITACION not in (select DONUMHABIACION     
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION      
        inner join CLIENTES on DOIDCLIENTE = USID       
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB    
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID   
        where DOIDRESERVA = @reserva)
        group by DRESHABITACION, CHNOMBRE,DRESIDRESERVA,DRESPRECIO 
        order by DONUMHABIACION"

            Dim cd As SqlClient.SqlCommand
            Dim da As SqlClient.SqlDataAdapter
            Dim dt As DataTable
            cd = New SqlClient.SqlCommand(sqldespliegue, cn)
            ' The same @reserva value is used by the outer query and by the NOT IN subquery.
            cd.Parameters.AddWithValue("@reserva", Filtroreserva)
            da = New SqlClient.SqlDataAdapter(cd)
            dt = New DataTable

            ' The timeout is 100 seconds, so a slow union query still completes.
            cd.CommandTimeout = 100
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                cn.Close()
                Exit Sub
            End Try

            ' Binding creates the columns in SELECT order, so index 0 is DOIDCLIENTE, 1 the key
            ' flag, 2 the room, 3 DNI, 4 the name, 5 the room type, 6–9 the reservation id, DOID,
            ' date and days, and 10 the price.
            Try
                DataGridViewgrdetalle.DataSource = dt

                ' The client id and the internal ids and dates stay in the bound table but are
                ' hidden from the user.
                DataGridViewgrdetalle.Columns(0).Visible = False

                DataGridViewgrdetalle.Columns(1).HeaderText = "LL"
                DataGridViewgrdetalle.Columns(1).Width = 30

                DataGridViewgrdetalle.Columns(2).HeaderText = "Habit"
                DataGridViewgrdetalle.Columns(2).Width = 50

                DataGridViewgrdetalle.Columns(3).HeaderText = "DNI"
                DataGridViewgrdetalle.Columns(3).Width = 85

                DataGridViewgrdetalle.Columns(4).HeaderText = "Huésped"
                DataGridViewgrdetalle.Columns(4).Width = 200

                DataGridViewgrdetalle.Columns(5).HeaderText = "Tipo"
                DataGridViewgrdetalle.Columns(5).Width = 240

                DataGridViewgrdetalle.Columns(6).Visible = False
                DataGridViewgrdetalle.Columns(7).Visible = False
                DataGridViewgrdetalle.Columns(8).Visible = False
                DataGridViewgrdetalle.Columns(9).Visible = False

                DataGridViewgrdetalle.Columns(10).HeaderText = "Precio"
                DataGridViewgrdetalle.Columns(10).Width = 70

            Catch ex As Exception
                MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                cn.Close()
                Exit Sub
            End Try

            ' Colors each row by its key flag: green when the key was handed over ("S") and grey
            ' otherwise, on the flag, room, name and DNI cells.
            For Each row6 As DataGridViewRow In DataGridViewgrdetalle.Rows

                ' The first query's LEFT JOIN can leave the flag NULL, so it is set to "N" before
                ' the string comparison below.
                If row6.Cells("DRESLLAVEENTREGADA").Value Is DBNull.Value Then
                    row6.Cells("DRESLLAVEENTREGADA").Value = "N"
                End If

                If row6.Cells("DRESLLAVEENTREGADA").Value = "S" Then

                    row6.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGreen
                    row6.Cells("DONUMHABIACION").Style.BackColor = Color.LightGreen
                    row6.Cells("nombre").Style.BackColor = Color.LightGreen
                    row6.Cells("usdni").Style.BackColor = Color.LightGreen

                Else

                    row6.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGray
                    row6.Cells("DONUMHABIACION").Style.BackColor = Color.LightGray
                    row6.Cells("nombre").Style.BackColor = Color.LightGray
                    row6.Cells("usdni").Style.BackColor = Color.LightGray

                End If


            Next

            ' Shows how many rows were listed, counting assigned guests and empty rooms together.
            Labeldrtotal.Text = dt.Rows.Count


        Next
        cn.Close()

    End Sub
    ''' <summary>
    ''' Loads the selected reservation into the observation boxes and the detail grid; it is
    ''' declared without a return type and returns no value.
    ''' </summary>
    Private Function RELLEDAdETALLES()
        Dim idreserva As String = ""
        Dim preciogrupo As String = ""
        Dim regimen As String = ""


        ' When several rows are selected, the last one read sets every value; when none is
        ' selected, idreserva stays empty and the query runs with an empty id.
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows

            idreserva = Trim(row.Cells("RESID").Value)
            preciogrupo = Trim(row.Cells("RESCONPRECIOGRUPO").Value)

            ' rridreserva and the IT* variables pass the reservation's id, board type, group-price
            ' flag and dates to other parts of the program.
            rridreserva = Trim(row.Cells("RESID").Value)
            ITreserva = Trim(row.Cells("RESID").Value)
            regimen = Trim(row.Cells("TCONOMBRE").Value)
            ITregimen = Trim(row.Cells("TCONOMBRE").Value)
            ITpreciogrupo = Trim(row.Cells("RESCONPRECIOGRUPO").Value)
            ITfecini = Trim(row.Cells("RESFECHAINI").Value)
            ITfecfin = Trim(row.Cells("RESFECHAfin").Value)


            ' Database NULLs in the four observation columns become empty text, since Trim is only
            ' applied to non-null values.
            If row.Cells("RESOBSERVAREST").Value Is DBNull.Value = False Then
                TextBoxobrest.Text = Trim(row.Cells("RESOBSERVAREST").Value)
            Else
                TextBoxobrest.Text = ""
            End If

            If row.Cells("RESOBSERVACOCINA").Value Is DBNull.Value = False Then
                TextBoxobcocina.Text = Trim(row.Cells("RESOBSERVACOCINA").Value)
            Else
                TextBoxobcocina.Text = ""
            End If

            If row.Cells("RESOBSERVAPISOS").Value Is DBNull.Value = False Then
                TextBoxobpisos.Text = Trim(row.Cells("RESOBSERVAPISOS").Value)
            Else
                TextBoxobpisos.Text = ""
            End If
            If row.Cells("RESOBSERVAMANT").Value Is DBNull.Value = False Then
                TextBoxobmant.Text = Trim(row.Cells("RESOBSERVAMANT").Value)
            Else
                TextBoxobmant.Text = ""
            End If

            ' Labelresob shows which reservation the observation boxes belong to.
            Labelresob.Text = Trim(row.Cells("RESID").Value)
        Next

        ' The connection is opened only after the grid values have been read, and it is closed at
        ' the end on success or in the error paths.
        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        cn.Open()
        If cn.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Function
        End If
        ' This query has the same two parts as the assignment click handler, and it applies ISNULL
        ' to the key flag in the first part. A third part adds reserved lines with no room number
        ' yet, taking the type from DRESTIPOHAB. Because that part uses an inner join to TIPOCAMA,
        ' a line is listed only if its bed type exists. In SQL Server these NULL room numbers sort
        ' first.
        Dim sqldespliegue As String = "SELECT distinct  DOIDCLIENTE,isnull(DRESLLAVEENTREGADA,'N') as DRESLLAVEENTREGADA ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION  
              ,usdni,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
             ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS ,DRESPRECIO
              FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
              inner join CLIENTES on DOIDCLIENTE = USID
              inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
              inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
              left join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION
              where DOIDRESERVA = @reserva
              --group by DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DOIDCLIENTE,USNOMBRE,USAPELLIDO1,USAPELLIDO2,usdni
        union all

        SELECT distinct  '' as DOIDCLIENTE,max(isnull(DRESLLAVEENTREGADA,'N')) as DRESLLAVEENTREGADA,try_CAST(DRESHABITACION AS INT) as DONUMHABIACION  ,'' as usdni,'' as nombre
              , CHNOMBRE,DRESIDRESERVA,'' as DOID,'' as DOFECHA,'' as DODIAS,DRESPRECIO
              FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
              inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
              inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
              where DRESIDRESERVA = @reserva
              and DRESHABITACION not in (select DONUMHABIACION     
              FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION      
              inner join CLIENTES on DOIDCLIENTE = USID       
              inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB    
              inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID   
              where DOIDRESERVA = @reserva)
              group by DRESHABITACION, CHNOMBRE,DRESIDRESERVA,DRESPRECIO

              union all

        SELECT distinct  '' as DOIDCLIENTE,max(isnull(DRESLLAVEENTREGADA,'N')) as DRESLLAVEENTREGADA,try_CAST(DRESHABITACION AS INT) as DONUMHABIACION  ,'' as usdni,'' as nombre
              , CHNOMBRE,DRESIDRESERVA,'' as DOID,'' as DOFECHA,'' as DODIAS,DRESPRECIO
              FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
               inner join TIPOCAMA on DRESTIPOCAMA = TCID
              inner join dbo.TIPOHABITACION on DRESTIPOHAB = CHID
              where DRESIDRESERVA = @reserva
              and DRESHABITACION	is null
              group by DRESHABITACION, CHNOMBRE,DRESIDRESERVA,DRESPRECIO
              order by DONUMHABIACION "


        Dim cd As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        cd = New SqlClient.SqlCommand(sqldespliegue, cn)
        ' AddWithValue sends idreserva as a string parameter.
        cd.Parameters.AddWithValue("@reserva", idreserva)
        da = New SqlClient.SqlDataAdapter(cd)
        dt = New DataTable

        cd.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Function
        End Try

        ' These are the same positional column settings as in the assignment handler, so any
        ' change to the column layout must be made in both places.
        Try
            DataGridViewgrdetalle.DataSource = dt

            DataGridViewgrdetalle.Columns(0).Visible = False

            DataGridViewgrdetalle.Columns(1).HeaderText = "LL"
            DataGridViewgrdetalle.Columns(1).Width = 30

            DataGridViewgrdetalle.Columns(2).HeaderText = "Habit"
            DataGridViewgrdetalle.Columns(2).Width = 50

            DataGridViewgrdetalle.Columns(3).HeaderText = "DNI"
            DataGridViewgrdetalle.Columns(3).Width = 85

            DataGridViewgrdetalle.Columns(4).HeaderText = "Huésped"
            DataGridViewgrdetalle.Columns(4).Width = 200

            DataGridViewgrdetalle.Columns(5).HeaderText = "Tipo"
            DataGridViewgrdetalle.Columns(5).Width = 240

            DataGridViewgrdetalle.Columns(6).Visible = False
            DataGridViewgrdetalle.Columns(7).Visible = False
            DataGridViewgrdetalle.Columns(8).Visible = False
            DataGridViewgrdetalle.Columns(9).Visible = False

            DataGridViewgrdetalle.Columns(10).HeaderText = "Precio"
            DataGridViewgrdetalle.Columns(10).Width = 70

        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Function
        End Try

        ' The DBNull check remains, although ISNULL in every part of this query means the value
        ' should already be "N".
        For Each row6 As DataGridViewRow In DataGridViewgrdetalle.Rows

            If row6.Cells("DRESLLAVEENTREGADA").Value Is DBNull.Value Then
                row6.Cells("DRESLLAVEENTREGADA").Value = "N"
            End If

            If row6.Cells("DRESLLAVEENTREGADA").Value = "S" Then

                row6.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGreen
                row6.Cells("DONUMHABIACION").Style.BackColor = Color.LightGreen
                row6.Cells("nombre").Style.BackColor = Color.LightGreen
                row6.Cells("usdni").Style.BackColor = Color.LightGreen

            Else

                row6.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGray
                row6.Cells("DONUMHABIACION").Style.BackColor = Color.LightGray
                row6.Cells("nombre").Style.BackColor = Color.LightGray
                row6.Cells("usdni").Style.BackColor = Color.LightGray

            End If


        Next

        ' The count includes assigned, unassigned and not-yet-numbered room lines.
        Labeldrtotal.Text = dt.Rows.Count
        Me.Cursor = Cursors.Default
        cn.Close()
    End Function

    ''' <summary>
    ''' Clicking a row header selects that reservation and loads its observations and room detail.
    ''' </summary>
    Private Sub DataGridViewgrreservas_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewgrreservas.RowHeaderMouseClick
        RELLEDAdETALLES()
    End Sub

    ''' <summary>
    ''' Reloads and repaints the reservation list without touching the detail grid.
    ''' </summary>
    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click
        RellenaDatos()
        PintaReservas()
    End Sub
End Class
