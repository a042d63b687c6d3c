' Windows form that records a restaurant booking. The save handler checks that the chosen day is
' not closed, validates the fields, resolves the dining room and meal code, inserts the booking
' and writes audit rows. It can also mail a confirmation to the guest, and it mails a staff alert
' once the day's lunch covers reach a threshold. Guest details can be filled in two ways: typing
' part of a name fills a list, and a click on the list loads that past booking's name, phone and
' email; a phone search does the same and also shows that phone's booking history in a grid. The
' load handler binds the dining-room combo, which the save handler later matches by its text. Each
' handler opens its own connection, and between calls the form keeps only the mail flag field and
' its controls.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Text
Imports System.Text.RegularExpressions
Public Class ReservaRest
    Dim cuporest = 0
    ''' <summary>
    ''' Holds 0 or 1 and is written to RESRENVIOCORREO. The save handler sets it to 0 on entry, sets
    ''' it to 1 when the confirmation box is ticked, and resets it to 0 after a completed save, so
    ''' an early exit leaves it at 1 only until the next click.
    ''' </summary>
    Dim correoenviadort = 0
    Public Function IsValidEmail(ByVal email As String) As Boolean
        Dim pattern As String = "^[a-zA-Z0-9._%+-]+@[a-zA-Z0-9.-]+\.[a-zA-Z]{2,}$"
        Dim match As Match = Regex.Match(email, pattern)

        Return match.Success
    End Function
    ''' <summary>
    ''' Save handler. The order of steps matters: the closure check comes first, and all field
    ''' checks run before any write. The insert must come before the audit row and the email because
    ''' both need the new id. The daily count runs after the insert so that it includes the booking
    ''' just saved.
    ''' </summary>
    Private Sub PictureBoxguart_Click(sender As Object, e As EventArgs) Handles PictureBoxguart.Click
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        correoenviadort = 0
        'control entrada rapida 
        Dim sqlcuenta As String = "SELECT * FROM [SHERCOGESTIONHOTEL].[dbo].[CIERRESRESTAURANTE] where crfecha = @fecha"
        Dim cmdcuenta As New SqlClient.SqlCommand(sqlcuenta, conex)
        ' The picker's value is turned into text and cut to its first ten characters, which under
        ' a day/month/year culture is the date without the time (text dd/MM/yyyy hh:mm:ss becomes
        ' dd/MM/yyyy). Every date parameter and date comparison in this handler uses this same
        ' ten-character form.
        cmdcuenta.Parameters.AddWithValue("@fecha", Mid(DateTimePickerNRINIrt.Value, 1, 10))
        Dim adapcuenta As New SqlClient.SqlDataAdapter(cmdcuenta)
        Dim tablacuenta As New DataTable
        cmdcuenta.CommandTimeout = 100
        Try
            adapcuenta.Fill(tablacuenta)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si esta cerrado el restaurante" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conex.Close()
            Exit Sub
        End Try

        ' Runs the same query for the same date into a second table; only the first table is
        ' consulted by the closure check below.
        Dim sqldispo As String = "SELECT * FROM [SHERCOGESTIONHOTEL].[dbo].[CIERRESRESTAURANTE] where crfecha = @fecha"
        Dim cmddispo As New SqlClient.SqlCommand(sqldispo, conex)
        cmddispo.Parameters.AddWithValue("@fecha", Mid(DateTimePickerNRINIrt.Value, 1, 10))
        Dim adapdispo As New SqlClient.SqlDataAdapter(cmddispo)
        Dim tabladispo As New DataTable
        cmddispo.CommandTimeout = 100
        Try
            adapdispo.Fill(tabladispo)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si hay disponibilidad" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conex.Close()
            Exit Sub
        End Try
        ' Any row in CIERRESRESTAURANTE for the chosen date means bookings are closed that day,
        ' and the handler saves nothing.
        If tablacuenta.Rows.Count > 0 Then
            MsgBox("Actualmente las reservas restaurante esta cerrado. no se permiten mas reservas.")
            conex.Close()
        Else


            ' The email is required whether or not the confirmation box is ticked. It is first
            ' checked for being empty and then against IsValidEmail.
            If TextBoxemailrt.Text.Trim = "" Then
                MsgBox("Falta poner el Email (necesario para el envio del mail de confirmación de la reserva)")
                conex.Close()
                Exit Sub
            End If
            Dim CORREOCORRECTO As Boolean
            CORREOCORRECTO = IsValidEmail(TextBoxemailrt.Text.Trim)
            If CORREOCORRECTO = False Then
                MsgBox("Correo mal puesto")
                conex.Close()
                Exit Sub
            ElseIf TextBoxNOMemrt.Text.Trim = "" Then
                MsgBox("No se ha puesto el nombre completo", MsgBoxStyle.Critical)
                conex.Close()
                Exit Sub
            ElseIf TextBoxpaxrt.Text.Trim = "" Or TextBoxpaxrt.Text.Trim = "0" Then
                MsgBox("No se ha puesto el pax", MsgBoxStyle.Critical)
                conex.Close()
                Exit Sub
            ElseIf TextBoxtelefemprt.Text.Trim = "" Then
                MsgBox("No se ha puesto el teléfono", MsgBoxStyle.Critical)
                conex.Close()
                Exit Sub
            ElseIf ComboBoxnivaccrt.Text = "" Then
                MsgBox("No se ha puesto el tipo de servicio", MsgBoxStyle.Critical)
                conex.Close()
                Exit Sub
            End If

            ' Both dates are rebuilt from their ten-character text, so the time of day is dropped.
            ' A booking for today passes and one for any earlier day is refused.
            Dim fechaentrada = CDate(Mid(Date.Now, 1, 10))
            Dim fechasalida As Date = CDate(Mid(DateTimePickerNRINIrt.Value, 1, 10))


            If fechasalida < fechaentrada Then
                MsgBox("No se ha puesto la fecha bien", MsgBoxStyle.Critical)
                Exit Sub
            End If


            ' The trimmed hour text is shown in the confirmation email, while the insert stores
            ' the untrimmed text of the masked box.
            Dim horaA = Trim(MaskedTextBoxhorart.Text)
            Dim numerohora = horaA.Length

            ' Exactly one of menu or carta must be ticked. The two CheckedChanged handlers stop
            ' both being on, but both can be off.
            If CheckBoxrescarta.Checked = False And CheckBoxresmenu.Checked = False Then
                MsgBox("No has seleccionado si es menu o carta o bien el restaurante esta completo", MsgBoxStyle.Critical)
                conex.Close()
                Exit Sub
            End If


            ' The length is compared with the string 5 as a number, so any hour text shorter than
            ' five characters is refused. For example, four digits alone fail, while 13:30 passes
            ' when the text includes its separator.
            If numerohora < "5" Then
                MsgBox("LA HORA DEBE TENER 4 CIFRAS")
                Me.ActiveControl = MaskedTextBoxhorart
                Me.Cursor = Cursors.Default

                conex.Close()
                Exit Sub

            End If

            ' Maps the service name to the meal code stored in RESRTIPOCOMIDA: Desayuno 1, Comida
            ' 11, Cena 12, Merienda 10. The phone search decodes the same codes back into names,
            ' so both places must change together. Any other text stops the save.
            Dim tipocomidaid = "11"

            Select Case ComboBoxnivaccrt.Text.Trim

                Case "Desayuno"
                    tipocomidaid = "1"
                Case "Comida"
                    tipocomidaid = "11"
                Case "Cena"
                    tipocomidaid = "12"
                Case "Merienda"
                    tipocomidaid = "10"
                Case Else
                    MsgBox("Servicio no valido", MsgBoxStyle.Critical)
                    ComboBoxnivaccrt.Select()
                    Exit Sub

            End Select


            ' Name and observations are uppercased inside the text boxes themselves, so the stored
            ' booking, the audit text and the email all carry the uppercase form.
            TextBoxNOMemrt.Text = TextBoxNOMemrt.Text.ToUpper
            TextBoxobsrt.Text = TextBoxobsrt.Text.ToUpper


            ' The dining room is found by the combo's text, not its bound value, so a name typed
            ' by hand must equal a COMNOMBRE. An empty combo finds no row and stops the save.
            Dim cmdcom As New SqlClient.SqlCommand("SELECT COMID FROM [SHERCOGESTIONHOTEL].[dbo].[COMEDORES] where COMNOMBRE = @comedor", conex)
            cmdcom.Parameters.AddWithValue("@comedor", ComboBoxComrt.Text.Trim)
            Dim adapcom As New SqlClient.SqlDataAdapter(cmdcom)
            Dim tablacom As New DataTable
            cmdcom.CommandTimeout = 100
            Try
                adapcom.Fill(tablacom)
            Catch ex As Exception
                MsgBox("No se ha podido obtener el comedor" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Starts at 5, the id the load handler leaves out of the list. The query result always
            ' replaces it, or else the handler exits.
            Dim comedorid = 5
            If tablacom.Rows.Count = 0 Then
                MsgBox("No se ha podido obtener el comedor", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conex.Close()
                Exit Sub
            Else
                ' COMID is read as text and implicitly converted back into the integer variable.
                comedorid = Convert.ToString(tablacom.Rows(0)("COMID"))
            End If


            TextBoxNOMemrt.Text = TextBoxNOMemrt.Text.ToUpper
            TextBoxobsrt.Text = TextBoxobsrt.Text.ToUpper

            ' Set to 1 when the booking is for carta and left at 0 for menu; the value is stored
            ' in RESRESCARTA.
            Dim resrestarta = 0
            If CheckBoxcorreoconf.Checked = True Then
                correoenviadort = 1
            End If

            If CheckBoxrescarta.Checked = True Then
                resrestarta = 1
            End If


            ' Inserts one booking with RESENVIADOSMS set to the literal 1. The trailing
            ' SCOPE_IDENTITY select returns the identity value created in this same batch as
            ' column id, so Fill yields a single row.
            Dim sql As String = "insert into RESERVASREST
        (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO,RESRFECHAACCION
        ,RESROBSERVACION,RESRTELEFONO,RESREMAIL ,RESRTIDCOMEDOR,RESRENVIOCORREO,RESRESCARTA,RESENVIADOSMS )
        values (@pax,@nombre,@tipocomida,
        @fechares,@hora,@empleado,@fechaaccion,
        @observacion,@telefono,@email,@comedor,@enviocorreo,@escarta,1); SELECT SCOPE_IDENTITY() AS id"

            'AÑADIMOS LA RESERVA
            Dim cmdinsres As New SqlClient.SqlCommand(sql, conex)
            ' Every parameter is passed as a string, and the server converts each one to its
            ' column's type. A value that fails to convert makes the insert fail into the catch
            ' below.
            cmdinsres.Parameters.AddWithValue("@pax", TextBoxpaxrt.Text.Trim)
            cmdinsres.Parameters.AddWithValue("@nombre", TextBoxNOMemrt.Text.Trim)
            cmdinsres.Parameters.AddWithValue("@tipocomida", tipocomidaid)
            cmdinsres.Parameters.AddWithValue("@fechares", Mid(DateTimePickerNRINIrt.Value, 1, 10))
            cmdinsres.Parameters.AddWithValue("@hora", MaskedTextBoxhorart.Text)
            ' The booking records IDEmpleado as its employee, while both audit rows below record
            ' UsuarioActivo.
            cmdinsres.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
            cmdinsres.Parameters.AddWithValue("@fechaaccion", Mid(Date.Now, 1, 10))
            cmdinsres.Parameters.AddWithValue("@observacion", TextBoxobsrt.Text.Trim)
            cmdinsres.Parameters.AddWithValue("@telefono", TextBoxtelefemprt.Text.Trim)
            cmdinsres.Parameters.AddWithValue("@email", TextBoxemailrt.Text.Trim)
            cmdinsres.Parameters.AddWithValue("@comedor", CStr(comedorid))
            cmdinsres.Parameters.AddWithValue("@enviocorreo", CStr(correoenviadort))
            cmdinsres.Parameters.AddWithValue("@escarta", CStr(resrestarta))
            Dim adapinsres As New SqlClient.SqlDataAdapter(cmdinsres)
            Dim tablainsres As New DataTable
            Try
                ' Fill runs the INSERT and reads back the new RESRID as "id". Every database error
                ' lands in this catch, whatever its cause.
                adapinsres.Fill(tablainsres)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la reserva de restaurante, posiblemente esté ya metida", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            '****************obtenemos la reserva****************+

            ' The booking number is the RESRID returned by the insert batch itself. The audit
            ' entry and the email both carry this number.
            Dim numerodereserva = Convert.ToString(tablainsres.Rows(0)("id"))


            ' Audit row with action 6 and TZDONDE 1; SQL appends the client name to the fixed
            ' text. If this fails, a message is shown and the handler exits with the booking
            ' already saved, skipping the email, the count and the reset.
            Dim cmdins4 = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
                        values (@fecha,@empleado,@reserva,6,
                        'Creada reserva de restaurante con el cliente: ' + @cliente,1)", conex)
            cmdins4.Parameters.AddWithValue("@fecha", CStr(Date.Now))
            cmdins4.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
            cmdins4.Parameters.AddWithValue("@reserva", numerodereserva)
            cmdins4.Parameters.AddWithValue("@cliente", TextBoxNOMemrt.Text.Trim)

            Dim adapins4 As New SqlDataAdapter(cmdins4)
            Dim tablains4 As New DataTable
            cmdins4.CommandTimeout = 100
            Try
                adapins4.Fill(tablains4)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            '**********************ENVIO CORREO DE CONFIRMACION**********************************************
            If CheckBoxcorreoconf.Checked = True Then


                ' The logo URL, its size strings and the site links are spliced directly into the
                ' HTML of the confirmation body.
                Dim Cabecera = "https://hostalmiravista.example/images/Logo.png"
                Dim direccionpredename = "<a href=""https://hostalmiravista.example/restaurante"">Reservar por la Web</a>"
                Dim tamañowlogo As String = "220"
                Dim tamañohlogo As String = "150"
                Dim taminicontenido As String = "1"


                Dim MiCliente As New SmtpClient()
                Dim MiEmail As New MailMessage()
                ' The weekday of the reservation date selects a Spanish day name, which the email
                ' places before the ten-character date; for example, a Saturday booking shows
                ' Sábado followed by the date.
                Dim diasemana As DayOfWeek = DateTimePickerNRINIrt.Value.DayOfWeek
                Dim linkverlacarta = "<a href=""https://hostalmiravista.example/restaurante"">Nuestra carta</a>"
                Dim stringfecha = ""
                Select Case diasemana
                    Case DayOfWeek.Sunday
                        stringfecha = "Domingo"
                    Case DayOfWeek.Monday
                        stringfecha = "Lunes"
                    Case DayOfWeek.Tuesday
                        stringfecha = "Martes"
                    Case DayOfWeek.Wednesday
                        stringfecha = "Miércoles"
                    Case DayOfWeek.Thursday
                        stringfecha = "Jueves"
                    Case DayOfWeek.Friday
                        stringfecha = "Viernes"
                    Case DayOfWeek.Saturday
                        stringfecha = "Sábado"
                End Select

                ' ********************************************************************************************************************************

                With MiCliente
                    ' With EnableSsl on port 25, SmtpClient upgrades the plain connection through
                    ' STARTTLS before it authenticates. The password is read from the application
                    ' settings.
                    .Port = 25
                    'Servidor SMTP 
                    .Host = "mail.hostalmiravista.example"
                    'Credenciales basicas
                    .Credentials = New System.Net.NetworkCredential("reservas@hostalmiravista.example", My.Settings.ClaveCorreoReservas)
                    .EnableSsl = True
                End With
                With MiEmail
                    'Remitente
                    .From = New MailAddress("reservas@hostalmiravista.example")
                    'Destinatario
                    .[To].Add(Trim(TextBoxemailrt.Text.Trim))
                    ' Three fixed blind copies go to internal mailboxes, so staff receive each
                    ' confirmation that is sent and the guest does not see these recipients.
                    .Bcc.Add("soporte@proveedor.example")
                    .Bcc.Add("info@hostalmiravista.example")
                    .Bcc.Add("responsable@hostalmiravista.example")
                    .Subject = "Confirmación reserva restaurante"
                    ' The body is encoded as ISO-8859-1, which covers the Spanish accented
                    ' characters in the text.
                    .BodyEncoding = System.Text.Encoding.GetEncoding("iso-8859-1")
                    'CUERPO DEL MENSAJE
                    .Body = "<img src= " + Cabecera + " height=" + tamañohlogo + " width=" + tamañowlogo + " /><br/><br/>Desde el <strong><font color=""#005c82"">Restaurante del Hostal Miravista</font></strong>, le comunicamos que su reserva SE HA EFECTUADO <strong>CON ÉXITO.</strong><br/><br/><strong>Número de Reserva: </strong><font color=""#da8d1b"">" + numerodereserva + "</font><br/><br/>NOMBRE: <strong><font color=""#da8d1b"">" + TextBoxNOMemrt.Text.Trim + "</font></strong><br/>FECHA: <strong><font color=""#da8d1b"">" + stringfecha + " " + Mid(DateTimePickerNRINIrt.Value, 1, 10) + "</font></strong><br/>HORA: <strong><font color=""#da8d1b"">" + horaA + "<br/></font></strong>Número de comensales: <strong><font color=""#da8d1b"">" + TextBoxpaxrt.Text.Trim + " persona/s.</font></strong><br/><br/> " + linkverlacarta + "<br/><br/>EL HORARIO DE ENTRADA SERA DESDE LAS 13:00 Horas hasta la hora de la reserva.<br/><br/>   - Si tiene alguna solicitud especial o necesita modificar su reserva, no dude en contactarnos al teléfono que aparece en la parte inferior.<br/>  - Esta reserva se considera cancelada debido a la llegada tarde de dicha reserva en mas de 15 minutos de retraso.<br/><br/>Este es un correo automático y no revisado. Si necesita asistencia o tiene alguna consulta, por favor, no responda a este mensaje<br/>Antes de imprimir este correo y sus documentos, piense bien si es realmente necesario.<br/><br/>Teléfono Fijo: 910000000<br/>Teléfono Móvil: 600000000<br/>Correo Electrónico: info@hostalmiravista.example<br/>" + direccionpredename + ""
                    ' Appends the fixed footer and legal notice to the body built above, which
                    ' already holds the guest's name, the booking number returned by the insert,
                    ' the date, the hour and the pax.
                    .Body = .Body + "</TABLE><br/>Gestionado automaticamente por el sistema del Hostal Miravista.<br/><font size = " + taminicontenido + "><font face= ""Verdana, Arial, Helvetica, sans-serif""<font color = ""Teal""><font style = ""font-style: italic""<br/>AVISO<br/>Este correo electrónico es confidencial y está destinado únicamente al uso de la persona o entidad a la que se ha dirigido. Puede contener información confidencial o legalmente protegida. No se renuncia a la confidencialidad o al secreto profesional debido a cualquier transmisión defectuosa o errónea. Si ha recibido este correo electrónico por error, le rogamos que lo notifique al remitente. Le informamos de que los datos personales que usted proporcione serán tratados e incorporados en una actividad de procesamiento cuya finalidad es gestionar lo mencionado en este correo electrónico. La base legal para el procesamiento de sus datos es el interés legítimo, su consentimiento otorgado o nuestra relación contractual o precontractual. Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las obligaciones legales y no se compartirán con terceros, salvo en casos en que exista una obligación legal. Usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es) y a ejercer los derechos de acceso, rectificación, supresión, limitación, portabilidad y oposición. Puede dirigirse al responsable del tratamiento: HOSTAL MIRAVISTA, Calle Ejemplo 1, 00000 Villaejemplo o privacidad@hostalmiravista.example .También puede contactar con el Delegado de Protección de Datos en dpd@proteccion.example</strong>"
                    'Esto es para el tema de que sea formato HTML
                    .IsBodyHtml = True
                    .Priority = MailPriority.Normal
                End With
                Dim correoenviadook As Boolean = False
                Try
                    'Enviamos el mensaje 
                    MiCliente.Send(MiEmail)
                    correoenviadook = True
                    'Para dar el aviso de q todo fue OK
                    MessageBox.Show("Su mensaje de correo ha sido enviado.", "Correo enviado", MessageBoxButtons.OK)
                Catch ex As Exception
                    ' A send failure is only shown. The booking stays saved, and the audit row
                    ' below is not written.
                    MessageBox.Show("Error: " & ex.Message, "Error al enviar correo", MessageBoxButtons.OK)
                End Try

                If correoenviadook Then
                'apuntamos en traza
                Dim cmdins5 = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,42,
                        'Enviado correo confirmación restaurante: ' + @reserva)", conex)
                ' Audit action 42 is written only when the send succeeded.
                cmdins5.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                ' Unlike the first audit row, this one leaves out TZDONDE and repeats the booking
                ' id inside the observation text.
                cmdins5.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                cmdins5.Parameters.AddWithValue("@reserva", numerodereserva)

                Dim adapins5 As New SqlDataAdapter(cmdins5)
                Dim tablains5 As New DataTable
                cmdins5.CommandTimeout = 100
                Try
                    adapins5.Fill(tablains5)

                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                End If
            End If
            '**********************FIN CORREO DE CONFIRMACION*************************************************


            'ponemos el correo a 0 de nuevo
            correoenviadort = 0
            ' The booking is saved by this point. The remaining steps count the day's lunch covers
            ' for the staff alert, reset the fields and close the form.
            MsgBox("Reserva añadida con exito")


            'obtenemos las comidas del dia
            Dim sqlreser As String = "SELECT SUM(RESRPAX) as Restaurante, ( SELECT sum(ARCANTIDAD) as ARCANTIDAD
            FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
            inner join EMPLEADOS on AREMPLEADO = EMID
            inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		    inner join RESERVAS on RESID = ARRESERVA
            inner join CLIENTES on USID = RESIDCLIENTE
            where ARFECHA = @fecha  and IDCategoria = 10 and resestado = 0
		    and (Productos.Nombre like '%comida%')
            group by  ARFECHA ) as Hospederia
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            inner join EMPLEADOS on RESREMPLEADO = EMID
            left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
            where RESRFECHARES = @fecha and RESRTESTADO IS NULL 
            and (TCONOMBRE like '%comida%' )
		    group by  TCONOMBRE ,RESRFECHARES"


            ' The query returns one row per TIPOCOMIDA name containing comida. Restaurante sums
            ' RESRPAX for that day's bookings whose RESRTESTADO is NULL. Hospederia sums
            ' ARCANTIDAD of lodging extras in product category 10 whose product name contains
            ' comida, on reservations with resestado 0. Only the first row is read, and the new
            ' booking counts only if its meal type name contains comida.
            Dim cmdresertreservac = New SqlCommand(sqlreser, conex)
            cmdresertreservac.Parameters.AddWithValue("@fecha", Mid(DateTimePickerNRINIrt.Value, 1, 10))
            Dim adapreserestaurantecomidac = New SqlDataAdapter(cmdresertreservac)
            Dim tablatreserestaurantecomidac = New DataTable
            cmdresertreservac.CommandTimeout = 100

            Try
                adapreserestaurantecomidac.Fill(tablatreserestaurantecomidac)
            Catch ex As Exception
                MsgBox("No se ha podido contar las reservas de comidas del dia" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            conex.Close()
            Me.Cursor = Cursors.WaitCursor

            ' When no row comes back, Rows(0) throws. A NULL sum becomes an empty string that
            ' cannot convert to Integer. Both cases fall into the catches below and count as 0.
            Dim reservastaurantesc As Integer = 0
            Dim Hospederiasc As Integer = 0
            Try
                reservastaurantesc = Convert.ToString(tablatreserestaurantecomidac.Rows(0)("Restaurante"))
            Catch ex As Exception
                reservastaurantesc = 0
            End Try
            Try
                Hospederiasc = Convert.ToString(tablatreserestaurantecomidac.Rows(0)("Hospederia"))
            Catch ex As Exception
                Hospederiasc = 0
            End Try

            Dim fechadiac As Date
            fechadiac = CDate(Mid(DateTimePickerNRINIrt.Value, 1, 10))

            ' Weekday numbers the days from Sunday as 1, so Sunday (1) and Saturday (7) raise the
            ' threshold from 150 to 300 covers.
            Dim dayOfWeekCOMIN As Integer = Weekday(fechadiac)
            Dim MINcomidcaes = 150

            Select Case dayOfWeekCOMIN
                Case "1"
                    MINcomidcaes = 300
                Case "7"
                    MINcomidcaes = 300
            End Select

            ' Example: 180 restaurant covers plus 130 lodging covers on a Saturday gives 310,
            ' which reaches 300 and sends the alert. 100 plus 40 on a Tuesday gives 140, which is
            ' below 150, so nothing is sent.
            Dim comidatotalc As Integer = reservastaurantesc + Hospederiasc
            If comidatotalc < MINcomidcaes Then
            Else


                Dim Cabecera = "https://hostalmiravista.example/images/Logo.png"
                Dim tamañowlogo As String = "220"
                Dim tamañohlogo As String = "150"
                Dim taminicontenido As String = "1"


                ' Same SMTP settings as the confirmation, but the message goes to one fixed
                ' internal recipient with two blind copies and reports both partial sums and their
                ' total.
                Dim MiCliente As New SmtpClient()
                Dim MiEmail As New MailMessage()
                Dim tituloweb = "<a href=""https://hostalmiravista.example/alojamiento/"">Hostal Miravista (hostalmiravista.example)</a>"

                With MiCliente
                    .Port = 25
                    'Servidor SMTP 
                    .Host = "mail.hostalmiravista.example"
                    'Credenciales basicas
                    .Credentials = New System.Net.NetworkCredential("reservas@hostalmiravista.example", My.Settings.ClaveCorreoReservas)
                    .EnableSsl = True
                End With
                With MiEmail
                    'Remitente
                    .From = New MailAddress("reservas@hostalmiravista.example")
                    'Destinatario
                    .[To].Add(Trim("responsable@hostalmiravista.example"))
                    .Bcc.Add("soporte@proveedor.example")
                    .Bcc.Add("gestion@proveedor.example")
                    'Asunto
                    .Subject = "Reservas de comedor alta"
                    .BodyEncoding = System.Text.Encoding.GetEncoding("iso-8859-1")
                    'CUERPO DEL MENSAJE
                    .Body = "<strong><img src= " + Cabecera + " height=" + tamañohlogo + " width=" + tamañowlogo + " /><br/><br/>Las resevas de comedor del día " + Mid(DateTimePickerNRINIrt.Value, 1, 10) + " han llegado a " + reservastaurantesc.ToString + " y de hospedería " + Hospederiasc.ToString + ". Total " + comidatotalc.ToString + ".<br/><br/><br/>Teléfono Fijo: 910000000<br/>Teléfono Móvil: 600000000<br/>Correo Electrónico: info@hostalmiravista.example<br/>Web: " + tituloweb + ""
                    .Body = .Body + "</TABLE><br/>Gestionado automaticamente por el sistema del Hostal Miravista.<br/><font size = " + taminicontenido + "><font face= ""Verdana, Arial, Helvetica, sans-serif""<font color = ""Teal""><font style = ""font-style: italic""<br/>AVISO<br/>Este correo electrónico es confidencial y está destinado únicamente al uso de la persona o entidad a la que se ha dirigido. Puede contener información confidencial o legalmente protegida. No se renuncia a la confidencialidad o al secreto profesional debido a cualquier transmisión defectuosa o errónea. Si ha recibido este correo electrónico por error, le rogamos que lo notifique al remitente. Le informamos de que los datos personales que usted proporcione serán tratados e incorporados en una actividad de procesamiento cuya finalidad es gestionar lo mencionado en este correo electrónico. La base legal para el procesamiento de sus datos es el interés legítimo, su consentimiento otorgado o nuestra relación contractual o precontractual. Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las obligaciones legales y no se compartirán con terceros, salvo en casos en que exista una obligación legal. Usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es) y a ejercer los derechos de acceso, rectificación, supresión, limitación, portabilidad y oposición. Puede dirigirse al responsable del tratamiento: HOSTAL MIRAVISTA, Calle Ejemplo 1, 00000 Villaejemplo o privacidad@hostalmiravista.example .También puede contactar con el Delegado de Protección de Datos en dpd@proteccion.example</strong>"
                    'Esto es para el tema de que sea formato HTML
                    .IsBodyHtml = True
                    .Priority = MailPriority.Normal
                End With
                Try


                    'Enviamos el mensaje 
                    MiCliente.Send(MiEmail)
                    'Para dar el aviso de q todo fue OK
                    MessageBox.Show("Su mensaje de correo ha sido enviado.", "Correo enviado", MessageBoxButtons.OK)
                Catch ex As Exception
                    ' A failed alert is only displayed. The handler still resets and closes, and
                    ' this alert is never recorded in the audit table.
                    MessageBox.Show("Error: " & ex.Message, "Error al enviar correo", MessageBoxButtons.OK)
                End Try


            End If


            '                           FIN DE COMPROBAR SI HAY COMIDA SUFICIENTE
            DateTimePickerNRINIrt.Value = Date.Now
            ' Fields are reset before the form is closed.
            TextBoxpaxrt.Text = "1"
            MaskedTextBoxhorart.Text = ""
            ComboBoxnivaccrt.Text = "Comida"
            TextBoxtelefemprt.Text = ""
            TextBoxNOMemrt.Text = ""
            ComboBoxComrt.Text = ""
            TextBoxobsrt.Text = ""
            TextBoxemailrt.Text = ""
            ' The connection was already closed after the count query; calling Close again on a
            ' closed SqlConnection has no effect.
            conex.Close()
            Me.Cursor = Cursors.Default
            ' Closed, not disposed first: the closing disposes the form and gives the other windows back.
            Close()

        End If
    End Sub

    ''' <summary>
    ''' Live name search. Once the box holds more than two characters, each change queries the
    ''' bookings whose name contains the text and binds them to the list, which shows
    ''' RESRNOMBRECOMPLETO and keeps RESRID as the value. At two characters or fewer nothing is
    ''' queried and the list keeps its last contents.
    ''' </summary>
    Private Sub TextBoxbnR_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbnR.TextChanged
        If Len(TextBoxbnR.Text) > 2 Then
            Me.Cursor = Cursors.Default
            ListBoxbnR.Visible = True
            Me.TopMost = True

            Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
            conex.Open()
            If conex.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' DISTINCT includes RESRID, so each past booking is a separate entry even when the
            ' same name repeats.
            Dim cmdbu As New SqlClient.SqlCommand("SELECT distinct RESRID,RESRNOMBRECOMPLETO, RESRTELEFONO,RESREMAIL FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST where RESRNOMBRECOMPLETO like '%' + @nombre + '%'
            order by RESRNOMBRECOMPLETO", conex)
            cmdbu.Parameters.AddWithValue("@nombre", TextBoxbnR.Text.Trim)
            Dim tablabu As New DataTable
            Dim adapbu As New SqlClient.SqlDataAdapter(cmdbu)
            Try
                adapbu.Fill(tablabu)
            Catch ex As Exception
                MsgBox("Error al buscar el nombre del cliente de restaurante", vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            With ListBoxbnR

                .DataSource = tablabu


                .DisplayMember = "RESRNOMBRECOMPLETO"
                .ValueMember = "RESRID"


            End With
            conex.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the booking whose RESRID is the list's selected value, copies its name, phone and
    ''' email into the booking fields and hides the list. An id with no matching row leaves the
    ''' fields as they were.
    ''' </summary>
    Private Sub ListBoxbnR_Click(sender As Object, e As EventArgs) Handles ListBoxbnR.Click
        Dim busqueda = ListBoxbnR.SelectedValue
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When nothing is selected, the value is Nothing and Convert.ToString turns it into an
        ' empty string.
        Dim cmdbu As New SqlClient.SqlCommand("SELECT RESRID,RESRNOMBRECOMPLETO, RESRTELEFONO,RESREMAIL FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST where RESRID = @id", conex)
        cmdbu.Parameters.AddWithValue("@id", Convert.ToString(busqueda))
        Dim tablabu As New DataTable
        Dim adapbu As New SqlClient.SqlDataAdapter(cmdbu)
        Try
            adapbu.Fill(tablabu)
        Catch ex As Exception
            MsgBox("Error al buscar el grupo", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        If tablabu.Rows.Count = 0 Then
            conex.Close()
            Exit Sub
        End If

        TextBoxNOMemrt.Text = Convert.ToString(tablabu.Rows(0)("RESRNOMBRECOMPLETO"))
        TextBoxtelefemprt.Text = Convert.ToString(tablabu.Rows(0)("RESRTELEFONO"))
        TextBoxemailrt.Text = Convert.ToString(tablabu.Rows(0)("RESREMAIL"))


        ListBoxbnR.Visible = False
        conex.Close()
    End Sub

    ''' <summary>
    ''' Sets the date to today and binds the dining-room combo to every COMEDORES row except COMID
    ''' 5, sorted by name.
    ''' </summary>
    Private Sub ReservaRest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePickerNRINIrt.Value = Date.Now
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'carga comedores
        Dim cmdcom As New SqlClient.SqlCommand("SELECT  COMID,COMNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.COMEDORES
        where comid <> 5
        order by COMNOMBRE", conex)

        Dim adapcom As New SqlClient.SqlDataAdapter(cmdcom)
        Dim tablacom As New DataTable
        Try
            adapcom.Fill(tablacom)
        Catch ex As Exception
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The data source is cleared first because Items cannot be cleared while the combo is
        ' bound.
        ComboBoxComrt.DataSource = Nothing
        ComboBoxComrt.Items.Clear()


        With ComboBoxComrt
            'ASIGNAMOS EL RESULTADO DE TABLA A  EL DATASOURCE DEL COMBO y presentamos el nombre
            .DataSource = tablacom

            .DisplayMember = "COMNOMBRE"
            .ValueMember = "COMID"
            ' The text is emptied after binding so that no dining room is preselected; the save
            ' handler refuses the booking until a name is chosen or typed.
            .Text = ""
        End With
        conex.Close()

    End Sub

    ''' <summary>
    ''' Finds every booking made with exactly this phone, with the newest reservation date first. It
    ''' copies the name and email of the first row into the form and shows the whole history in the
    ''' grid.
    ''' </summary>
    Private Sub Buttonnrbustelef_Click(sender As Object, e As EventArgs) Handles Buttonnrbustelef.Click
        If TextBoxtelefemprt.Text.Trim = "" Then
            MsgBox("Falta poner el Teléfono")
            Exit Sub
        End If
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The CASE turns stored meal codes back into names, using the same codes the save handler
        ' writes. The inner joins drop any booking whose employee or dining room has no matching
        ' row.
        Dim sqlreser As String = "SELECT RESRPAX, RESRNOMBRECOMPLETO
	    ,case RESRTIPOCOMIDA when '11' then 'Comida' when '12' then 'Cena' when '1' then 'Desayuno' when '10' then 'Merienda' end as Servicio
        ,RESRFECHARES,RESRHORA,COMNOMBRE,RESROBSERVACION,EMUSUARIO,RESRTESTADO,RESREMAIL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
        inner join EMPLEADOS on RESREMPLEADO = EMID
        inner join comedores on comid  = RESRTIDCOMEDOR
        where RESRTELEFONO  = @telefono
		order by RESRFECHARES desc"


        Dim cmdresertreserva = New SqlCommand(sqlreser, conex)
        cmdresertreserva.Parameters.AddWithValue("@telefono", TextBoxtelefemprt.Text.Trim)
        Dim adapreserestaurante = New SqlDataAdapter(cmdresertreserva)
        Dim tablatreserestaurante = New DataTable
        cmdresertreserva.CommandTimeout = 100

        Try
            adapreserestaurante.Fill(tablatreserestaurante)
        Catch ex As Exception
            MsgBox("No se ha podido obtener datos del el teléfono" + Chr(10) + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        If tablatreserestaurante.Rows.Count() = 0 Then
            MsgBox("No hay ningun cliente con ese teléfono", MsgBoxStyle.Critical)
            conex.Close()
        Else
            TextBoxNOMemrt.Text = Convert.ToString(tablatreserestaurante.Rows(0)("RESRNOMBRECOMPLETO")).Trim
            ' FormD splits each accented letter into a base letter and a combining mark. The
            ' pattern then removes apostrophes and the combining acute accent, so JOSÉ becomes
            ' JOSE, while other marks such as the tilde of Ñ remain.
            TextBoxNOMemrt.Text = Regex.Replace(TextBoxNOMemrt.Text.Normalize(NormalizationForm.FormD), "['\u0301]+", "")
            TextBoxemailrt.Text = Convert.ToString(tablatreserestaurante.Rows(0)("RESREMAIL")).Trim

            'el datagrid
            DataGridViewresant.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            DataGridViewresant.DataSource = tablatreserestaurante

            ' Columns are addressed by position, so this layout follows the SELECT column order;
            ' reordering the query shifts every header and width.
            Dim RESRPAX As DataGridViewColumn = DataGridViewresant.Columns(0)
            RESRPAX.HeaderText = "Pax"
            RESRPAX.Width = 35

            Dim NOMBRE As DataGridViewColumn = DataGridViewresant.Columns(1)
            NOMBRE.HeaderText = "Nombre"
            NOMBRE.Width = 200

            Dim SERVICIO As DataGridViewColumn = DataGridViewresant.Columns(2)
            SERVICIO.HeaderText = "Servicio"
            SERVICIO.Width = 80

            Dim fecha As DataGridViewColumn = DataGridViewresant.Columns(3)
            fecha.HeaderText = "Fecha res"
            fecha.Width = 85


            Dim cHORA As DataGridViewColumn = DataGridViewresant.Columns(4)
            cHORA.HeaderText = "Hora"
            cHORA.Width = 60


            Dim comedor As DataGridViewColumn = DataGridViewresant.Columns(5)
            comedor.HeaderText = "Comedor"
            comedor.Width = 120

            Dim observacion As DataGridViewColumn = DataGridViewresant.Columns(6)
            observacion.HeaderText = "Observación"
            observacion.Width = 200


            Dim usuario As DataGridViewColumn = DataGridViewresant.Columns(7)
            usuario.HeaderText = "Usuario"
            usuario.Width = 70

            ' Positions 8 and 9 are RESRTESTADO and RESREMAIL. They stay in the grid but are
            ' hidden, and the colouring loop below still reads the state.
            Dim colrt As DataGridViewColumn = DataGridViewresant.Columns(8)
            colrt.Visible = False

            Dim colvisit As DataGridViewColumn = DataGridViewresant.Columns(9)
            colvisit.Visible = False


            ' Colours the name, pax and service cells by booking state: A gives white on black and
            ' N gives a red background, while NULL or any other value keeps the default style.
            ' Cells are found by column name, and those names come from the query's columns.
            For Each row As DataGridViewRow In DataGridViewresant.Rows
                If Not row.Cells("RESRTESTADO").Value Is DBNull.Value Then
                    If row.Cells("RESRTESTADO").Value = "A" Then
                        row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Black
                        row.Cells("RESRNOMBRECOMPLETO").Style.ForeColor = Color.White
                        row.Cells("RESRPAX").Style.BackColor = Color.Black
                        row.Cells("RESRPAX").Style.ForeColor = Color.White
                        row.Cells("Servicio").Style.BackColor = Color.Black
                        row.Cells("Servicio").Style.ForeColor = Color.White
                    End If
                    If row.Cells("RESRTESTADO").Value = "N" Then
                        row.Cells("RESRNOMBRECOMPLETO").Style.BackColor = Color.Red
                        row.Cells("RESRPAX").Style.BackColor = Color.Red
                        row.Cells("Servicio").Style.BackColor = Color.Red
                    End If
                End If
            Next
            conex.Close()

        End If
    End Sub

    ''' <summary>
    ''' Runs on every close of the form, whether it comes from the save handler or from
    ''' PictureBox2_Click.
    ''' </summary>
    Private Sub ReservaRest_Closing(ByVal sender As Object, _
           ByVal e As System.ComponentModel.CancelEventArgs) _
           Handles MyBase.Closing

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Removes any control whose text is Reserva Restaurante from the main window's button panel,
    ''' then closes this form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls

            If ctrl.Text = "Reserva Restaurante" Then
                ctrl.Dispose()
            End If
        Next
        Close()
    End Sub

    Private Sub TextBoxpaxrt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxpaxrt.KeyPress
        Dim caracter As Char = e.KeyChar

        ' Se rechaza el caracter que no sea dígito ni de control
        ' y no se permite que se muestre por pantalla
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the pax box. Phones saved from this box are therefore digits only,
    ''' which is the form the exact-match phone search compares against.
    ''' </summary>
    Private Sub TextBoxtelefemprt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxtelefemprt.KeyPress
        Dim caracter As Char = e.KeyChar

        ' Se rechaza el caracter que no sea dígito ni de control
        ' y no se permite que se muestre por pantalla
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Menu and carta exclude each other: ticking one clears the other, but unticking one leaves
    ''' both off, which the save handler refuses.
    ''' </summary>
    Private Sub CheckBoxresmenu_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresmenu.CheckedChanged
        If CheckBoxresmenu.Checked = True Then
            CheckBoxrescarta.Checked = False
        End If
    End Sub

    Private Sub CheckBoxrescarta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxrescarta.CheckedChanged
        If CheckBoxrescarta.Checked = True Then
            CheckBoxresmenu.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the name search and hides the list. The emptied text fires TextChanged, which queries
    ''' nothing at length 0.
    ''' </summary>
    Private Sub ButtonLOMRR_Click(sender As Object, e As EventArgs) Handles ButtonLOMRR.Click
        TextBoxbnR.Text = ""
        ListBoxbnR.Visible = False
    End Sub
End Class
