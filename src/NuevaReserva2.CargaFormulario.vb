' Sets up the booking form for a new booking when it loads, all over one SqlConnection. When
' VieneDeOtro is 1, guest and payment fields are first prefilled from the VO* values. The steps
' then run in this order: load meal prices, insert a placeholder RESERVAS row whose resid becomes
' the booking number, and optionally copy guests from VOReservaAnt. After that it deletes
' DETALLERESERVAS rows for the new number and binds the origin combo. If any step fails, a message
' is shown and the handler returns, so none of the later steps run.
Imports System.Data.SqlClient
Imports IBANNet

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    Private Sub NuevaReserva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' VieneDeOtro is reset to 0 inside this block, so the VO* prefill applies only to the
        ' first load after the flag is set.
        If VieneDeOtro = 1 Then
            TextBoxNRNOM.Text = VONombre
            TextBoxNR1APE.Text = VOApe1
            TextBoxNR2APE.Text = VOApe2
            TextBoxNRTELEF.Text = VOTelefono
            TextBoxNREMAIL.Text = VOEmail

            MaskedTextBox2.Text = VOTarjeta
            MaskedTextBox1.Text = VOCaducidada
            TextBoxCVC.Text = VOCVV
            TextBoxNREMPR.Text = VOEmpresa
            VieneDeOtro = 0
        End If
        Using sqlConexion20 As New SqlConnection(CadenaConexionPrivaviaH)
        Dim FechaFinRest As Date
        ' An open failure is swallowed here on purpose. The State check below is what decides
        ' whether the handler continues.
        Try
            sqlConexion20.Open()
        Catch ex As Exception
        End Try

        If sqlConexion20.State = ConnectionState.Open Then


        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' This is computed before the pickers are reset below, so it uses the end date the form
        ' had on entry. For example, an end date of the 15th gives the 14th.
        FechaFinRest = DateAdd("d", -1, DateTimePickerNRFINNR.Value)
        TextBoxNRPAX.Text = "0"
        nridreserva = Labelnumres2NR.Text.Trim
        ' Assigning the dd/MM/yyyy string back to Value converts it to a Date under the current
        ' culture. The effect is to drop the time part.
        DateTimePickerNRININR.Value = DateTimePickerNRININR.Value.ToString("dd/MM/yyyy")
        ' The end date is forced to the start date plus one day, so the stay is one night by
        ' default.
        DateTimePickerNRFINNR.Value = DateTimePickerNRININR.Value.AddDays(1).ToString("dd/MM/yyyy")
        ' Mid takes the first 10 characters of each date's string form. Under a dd/MM/yyyy culture
        ' that is the date without the time.
        nrfechaini = Mid(DateTimePickerNRININR.Value, 1, 10)
        nrfechafin = Mid(DateTimePickerNRFINNR.Value, 1, 10)
        nrfechafin2 = Mid(FechaFinRest, 1, 10)

        ' Only meal types 1, 4 and 3 are read. The loop maps them to predesn, precompn and
        ' premedn, stored as strings. If an id is absent, its variable keeps whatever value it
        ' held before.
        Dim CMarcasinc = New SqlCommand("SELECT distinct  [TCOID],[TCONOMBRE],[TCOPRECIO] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOCOMIDA] 
            WHERE TCOID in (1,4,3 )", sqlConexion20)

        Dim Adaptador As New SqlDataAdapter(CMarcasinc)
        Dim Tabla As New DataTable
        CMarcasinc.CommandTimeout = 100
        Try

            Adaptador.Fill(Tabla)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los precios de los tipo de comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        Dim i As Integer
        If Tabla.Rows.Count > 0 Then
            For i = 0 To Tabla.Rows.Count - 1
                If Convert.ToString(Tabla.Rows(i).Item("TCOID")) = "1" Then
                    predesn = Convert.ToString(Tabla.Rows(i).Item("TCOPRECIO"))
                End If
                If Convert.ToString(Tabla.Rows(i).Item("TCOID")) = "4" Then
                    precompn = Convert.ToString(Tabla.Rows(i).Item("TCOPRECIO"))
                End If
                If Convert.ToString(Tabla.Rows(i).Item("TCOID")) = "3" Then
                    premedn = Convert.ToString(Tabla.Rows(i).Item("TCOPRECIO"))
                End If
            Next

        End If
        ' This placeholder row reserves a new resid. Its observation text includes IDEmpleado, so
        ' the select below can find the row again. Fill is used only to run the statement and
        ' returns no rows.
        Dim anadenumres = New SqlCommand("insert into RESERVAS (RESOBSERVACION) values (@observacion)", sqlConexion20)
        anadenumres.Parameters.AddWithValue("@observacion", "Reservada##sistema " & IDEmpleado)


        Dim Adaptador11 As New SqlDataAdapter(anadenumres)
        Dim Tabla11 As New DataTable
        anadenumres.CommandTimeout = 100
        Try

            Adaptador11.Fill(Tabla11)
        Catch ex As Exception
            MsgBox("No se ha podido reservar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Descending order puts the highest resid carrying this employee's tag first, and Rows(0)
        ' takes it as the new booking number.
        Dim sacanuevonumres = New SqlCommand("SELECT resid FROM RESERVAS where RESOBSERVACION = @observacion ORDER BY resid DESC", sqlConexion20)
        sacanuevonumres.Parameters.AddWithValue("@observacion", "Reservada##sistema " & IDEmpleado)

        Dim Adaptador2 As New SqlDataAdapter(sacanuevonumres)
        Dim Tabla2 As New DataTable
        sacanuevonumres.CommandTimeout = 100
        Try

            Adaptador2.Fill(Tabla2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener un nuevo nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The number is kept both in the label and in nridreserva. Later commands read it back
        ' from the label's trimmed text.
        Labelnumres2NR.Text = Convert.ToInt32(Tabla2.Rows(0).Item("resid"))
        nridreserva = Convert.ToInt32(Tabla2.Rows(0).Item("resid"))
        If VieneDeOtroh = 1 Then
            ' Duplicates every guest of VOReservaAnt into the new booking and changes only
            ' USRESERVA and USCVC, which is left empty. If the earlier booking has no guests,
            ' nothing is copied, but the trace and the success message still follow.
            Dim CCopiahuesp As String = "INSERT INTO [SHERCOGESTIONHOTEL].[dbo].[CLIENTES] (
      [USNOMBRE],
      [USAPELLIDO1],
      [USAPELLIDO2],
      [USEMPRESA],
      [USDNI],
      [USMUNICIPIO],
      [USPROVINCIA],
      [USEMAIL],
      [USOBSERVACION],
      [USFECHANACIMIENTO],
      [USTIPODOC],
      [USGRUPO],
      [USFECHAEXPEDICION],
      [USSEXO],
      [USPAIS],
      [USDIRECCION],
      [USESHUESPED],
      [USTELEFONOMOVIL],
      [USCADUCIDAD],
      [USCVC],
      [USTARJETA],
      [USCP],
      [USPAISNACIMIENTO],
      [USRESERVA],
      [USBANCO],
      [USNUMSOPORTE],
      [USPARENTESCO],
      [USMENOR],
      [USCODMUNIP]
)
SELECT 
      [USNOMBRE],
      [USAPELLIDO1],
      [USAPELLIDO2],
      [USEMPRESA],
      [USDNI],
      [USMUNICIPIO],
      [USPROVINCIA],
      [USEMAIL],
      [USOBSERVACION],
      [USFECHANACIMIENTO],
      [USTIPODOC],
      [USGRUPO],
      [USFECHAEXPEDICION],
      [USSEXO],
      [USPAIS],
      [USDIRECCION],
      [USESHUESPED],
      [USTELEFONOMOVIL],
      [USCADUCIDAD],
      NULL,
      [USTARJETA],
      [USCP],
      [USPAISNACIMIENTO],
      @reservanueva,      
      [USBANCO],
      [USNUMSOPORTE],
      [USPARENTESCO],
      [USMENOR],
      [USCODMUNIP]
FROM [SHERCOGESTIONHOTEL].[dbo].[CLIENTES]
WHERE [USRESERVA] = @reservaanterior"


            ' The new booking number is passed as the label's text, and the earlier booking number
            ' comes from VOReservaAnt.
            Dim COPIAHUESPEDES = New SqlCommand(CCopiahuesp, sqlConexion20)
            COPIAHUESPEDES.Parameters.AddWithValue("@reservanueva", Labelnumres2NR.Text.Trim)
            COPIAHUESPEDES.Parameters.AddWithValue("@reservaanterior", VOReservaAnt)

            Dim AdaptadorCB As New SqlDataAdapter(COPIAHUESPEDES)
            Dim TablaCB As New DataTable
            COPIAHUESPEDES.CommandTimeout = 100
            Try

                AdaptadorCB.Fill(TablaCB)
            Catch ex As Exception
                MsgBox("No se ha podido encontrar los huespedes de esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            ' The flag is cleared as soon as the copy succeeds, before the trace is written. If
            ' the trace insert then fails, the copy is not repeated on a later load.
            VieneDeOtroh = 0
            ' The trace row records both booking numbers with action code 51. Its date is
            ' DateTime.Now converted to text in the current culture.
            Dim AltaDatosresponsable = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,51,
                        @observacion)", sqlConexion20)
            AltaDatosresponsable.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
            AltaDatosresponsable.Parameters.AddWithValue("@empleado", "" & UsuarioActivo)
            AltaDatosresponsable.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
            AltaDatosresponsable.Parameters.AddWithValue("@observacion", "Pasados huespedes de la reserva: " & VOReservaAnt & " a la " & Labelnumres2NR.Text.Trim)

            Dim Adaptador25 As New SqlDataAdapter(AltaDatosresponsable)
            Dim Tabla25 As New DataTable
            AltaDatosresponsable.CommandTimeout = 100
            Try

                Adaptador25.Fill(Tabla25)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            MsgBox("Huespedes añadidos con exito")
        End If

        ' Removes any room detail rows filed under the new booking number, so the grids and later
        ' room assignment start from none.
        Dim BORRARALB222 = New SqlCommand("Delete FROM DETALLERESERVAS where DRESIDRESERVA =  @reserva ", sqlConexion20)
        BORRARALB222.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)


        Dim AdaptadorALB3 As New SqlDataAdapter(BORRARALB222)
        Dim TablaALB3 As New DataTable
        BORRARALB222.CommandTimeout = 100
        Try
            AdaptadorALB3.Fill(TablaALB3)
        Catch ex As Exception
            MsgBox("No se ha podido borrar las hobitaciones de esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try


        ' Only origin types with PRUSO = 0 are offered in the combo.
        Dim CMarcasree100e = New SqlCommand("SELECT PRID,PRNOMBRE FROM TIPOPROCEDENCIA WHERE PRUSO = 0", sqlConexion20)

        Dim AdaptadorMr0 As New SqlDataAdapter(CMarcasree100e)
        Dim TablaMr0 As New DataTable
        Try

            AdaptadorMr0.Fill(TablaMr0)
        Catch ex As Exception
            MsgBox("No se ha podido encontrat los tipos de procedencia", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' DataSource must be cleared before Items.Clear, because a bound ComboBox does not allow
        ' its Items collection to be changed.
        ComboBoxnrproced.DataSource = Nothing
        ComboBoxnrproced.Items.Clear()
        With ComboBoxnrproced
            .DataSource = TablaMr0
            .DisplayMember = "PRNOMBRE"
            .ValueMember = "PRID"
            ' Preselects the origin whose PRID matches 5, if the loaded rows contain one.
            .SelectedValue = "5"
        End With
        ' Both availability grids keep their bound DataTable and columns but lose every row. The
        ' same dtLimpia variable is reused for each grid.
        dtLimpia = DataGridViewnrdisp2.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        ' The cursor is restored only on this success path; each failure branch above resets it
        ' itself. Close is explicit, although leaving the Using block would also dispose the
        ' connection.
        Cursor = Cursors.Default
        sqlConexion20.Close()
        End Using
    End Sub

End Class
