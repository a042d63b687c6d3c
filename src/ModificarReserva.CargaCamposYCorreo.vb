Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Text.RegularExpressions

Partial Public Class ModificarReserva
    Inherits Form

    ''' <summary>
    ''' Shows the reservation that GestionReservas put in LasVariables.mr* before ShowDialog, and keeps
    ''' the same values in the ...ant fields, which PictureBox1MR_Click compares against to find what
    ''' was changed.
    ''' </summary>
    Private Sub ModificarReserva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Cn As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Cn.Open()
        If Cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim cmdprecios As New SqlCommand("SELECT distinct [TCOID],[TCONOMBRE],[TCOPRECIO] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOCOMIDA] 
            WHERE TCOID in (1,4,3 )", Cn)
        Dim daprecios As New SqlDataAdapter(cmdprecios)
        Dim dtprecios As New DataTable
        cmdprecios.CommandTimeout = 100
        Try
            daprecios.Fill(dtprecios)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los precios de los tipo de comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        For Each fila As DataRow In dtprecios.Rows
            If fila("TCOPRECIO") Is DBNull.Value Then Continue For
            Select Case Convert.ToString(fila("TCOID"))
                Case "1"
                    predes = fila("TCOPRECIO")
                Case "4"
                    precomp = fila("TCOPRECIO")
                Case "3"
                    premed = fila("TCOPRECIO")
            End Select
        Next

        Dim cmdproc As New SqlCommand("SELECT PRID,PRNOMBRE FROM TIPOPROCEDENCIA WHERE PRUSO = 0", Cn)
        Dim daproc As New SqlDataAdapter(cmdproc)
        Dim dtproc As New DataTable
        Try
            daproc.Fill(dtproc)
        Catch ex As Exception
            MsgBox("No se ha podido encontrat los tipos de procedencia", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Cn.Close()
        With ComboBoxnrprocedMR
            .DataSource = dtproc
            .DisplayMember = "PRNOMBRE"
            .ValueMember = "PRID"
            ' A reservation without a source shows none, so the save asks for one.
            If IsNumeric(LasVariables.mrprocedencia) Then
                .SelectedValue = CInt(LasVariables.mrprocedencia)
                procenant = CInt(LasVariables.mrprocedencia)
            Else
                .SelectedIndex = -1
            End If
        End With

        TextBoxNRNOMMR.Text = LasVariables.mrnombre
        TextBoxNR1APEMR.Text = LasVariables.mrape1
        TextBoxNR2APEMR.Text = LasVariables.mrape2
        TextBoxNREMPRMR.Text = LasVariables.mrempresa
        TextBoxMRTelef.Text = LasVariables.mrtelef
        TextBoxMRCorreo.Text = LasVariables.mrcorreo
        TextBoxNRPAXMR.Text = LasVariables.mrPAX
        ' The start first: the date handler keeps the end after whatever start is shown.
        DateTimePickerNRINIMR.Value = LasVariables.mrfechaini
        DateTimePickerNRFINMR.Value = LasVariables.mrfechafin
        TextBoxnrobservMR.Text = LasVariables.mrobserva
        TextBoxobrest.Text = LasVariables.mrobservarest
        TextBoxobcocina.Text = LasVariables.mrobservacoci
        TextBoxobpisos.Text = LasVariables.mrobservapis
        TextBoxobmant.Text = LasVariables.mrobservamant

        ' Checking the box shows the group box; the name set afterwards runs the group search, whose
        ' list is hidden again as ListBoxnrgrupo_Click does.
        CheckBoxnrEsGrupoMR.Checked = (LasVariables.mresgrupo = "S")
        If CheckBoxnrEsGrupoMR.Checked = True Then
            TextBoxnrgrupobusMR.Text = LasVariables.mrgrupo
            ListBoxnrgrupo.Visible = False
        End If
        CheckBoxnrPrecioGrupoMR.Checked = (LasVariables.mrESpreciogrupo = "S")
        If LasVariables.mrpreciogrupo <> "" Then
            TextBoxnrpreciogrupoMR.Text = LasVariables.mrpreciogrupo
        End If

        MaskedTextBox2.Text = LasVariables.mrtarjeta
        MaskedTextBox1.Text = LasVariables.mrfechacad
        TextBoxCVC.Text = LasVariables.mrCVC

        ' RESIDTIPOCOMIDA as NuevaReserva2 stores it (9, 8, 7, 13/14/15), and the plain TIPOCOMIDA ids.
        Select Case LasVariables.mrregimen
            Case "9", "2"
                CheckBoxnrsoloMR.Checked = True
            Case "8", "1"
                CheckBoxnrdeyMR.Checked = True
            Case "7", "3", "15"
                CheckBoxnrMPMR.Checked = True
            Case "13", "14", "4", "6"
                CheckBoxnrPCMR.Checked = True
        End Select

        ElIDClienteMR = LasVariables.mridcliente
        nombreant = LasVariables.mrnombre.Trim
        ape1ant = LasVariables.mrape1.Trim
        ape2ant = LasVariables.mrape2.Trim
        empresant = LasVariables.mrempresa.Trim
        telefant = LasVariables.mrtelef.Trim
        correoant = LasVariables.mrcorreo.Trim
        paxant = LasVariables.mrPAX.Trim
        obserant = LasVariables.mrobserva.Trim
        grupoant = LasVariables.mrgrupo
        regimenant = LasVariables.mrregimen
        precioPersonaant = LasVariables.mrpreciogrupo
        fechainiant = Mid(LasVariables.mrfechaini, 1, 10)
        fechafinant = Mid(LasVariables.mrfechafin, 1, 10)
        fechainicial = CDate(Mid(LasVariables.mrfechaini, 1, 10))
        fechainicialfin = CDate(Mid(LasVariables.mrfechafin, 1, 10))
        valfecha = 0
    End Sub

    ''' <summary>
    ''' A modal dialog: nothing to remove from Principal. It disposes itself, so the next
    ''' My.Forms.ModificarReserva is a new form that loads the next reservation.
    ''' </summary>
    Private Sub ModificarReserva_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        LasVariables.mridreserva = ""
        Me.Dispose()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four board boxes act as one choice, as in NuevaReserva2: checking one unchecks the
    ''' others and puts its price in TextBoxpreciomr.
    ''' </summary>
    Private Sub CheckBoxRegimenMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrsoloMR.CheckedChanged, CheckBoxnrdeyMR.CheckedChanged, CheckBoxnrMPMR.CheckedChanged, CheckBoxnrPCMR.CheckedChanged
        Dim marcada As CheckBox = sender
        If marcada.Checked = False Then Exit Sub
        For Each caja As CheckBox In {CheckBoxnrsoloMR, CheckBoxnrdeyMR, CheckBoxnrMPMR, CheckBoxnrPCMR}
            If caja IsNot marcada Then caja.Checked = False
        Next
        If marcada Is CheckBoxnrsoloMR Then
            TextBoxpreciomr.Text = "0"
        ElseIf marcada Is CheckBoxnrdeyMR Then
            TextBoxpreciomr.Text = predes
        ElseIf marcada Is CheckBoxnrMPMR Then
            TextBoxpreciomr.Text = premed
        Else
            TextBoxpreciomr.Text = precomp
        End If
    End Sub

    Private Sub CheckBoxnrEsGrupoMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrEsGrupoMR.CheckedChanged
        If CheckBoxnrEsGrupoMR.Checked = True Then
            TextBoxnrgrupobusMR.Visible = True
            Labelnrgx.Visible = True
        Else
            TextBoxnrgrupobusMR.Visible = False
            Labelnrgx.Visible = False
            TextBoxnrgrupobusMR.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each price box shows its entry ("Precio por día por persona", "Precio cerrado") while checked.
    ''' </summary>
    Private Sub CheckBoxPreciosMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrPrecioGrupoMR.CheckedChanged, CheckBoxnrprecerrMR.CheckedChanged
        Labelnrppp.Visible = CheckBoxnrPrecioGrupoMR.Checked
        TextBoxnrpreciogrupoMR.Visible = CheckBoxnrPrecioGrupoMR.Checked
        Labelnrprecerr.Visible = CheckBoxnrprecerrMR.Checked
        TextBoxnrprecerrMR.Visible = CheckBoxnrprecerrMR.Checked
    End Sub

    ''' <summary>
    ''' Keeps the departure after the arrival and shows the nights, which the save refuses at "0".
    ''' </summary>
    Private Sub DateTimePickerMR_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerNRINIMR.ValueChanged, DateTimePickerNRFINMR.ValueChanged
        If DateTimePickerNRFINMR.Value.Date <= DateTimePickerNRINIMR.Value.Date Then
            DateTimePickerNRFINMR.Value = DateTimePickerNRINIMR.Value.Date.AddDays(1)
        End If
        TextBoxnrdiasMR.Text = DateDiff(DateInterval.Day, DateTimePickerNRINIMR.Value.Date, DateTimePickerNRFINMR.Value.Date)
    End Sub

    Private Sub TextBoxnrgrupobusMR_TextChanged(sender As Object, e As EventArgs) Handles TextBoxnrgrupobusMR.TextChanged
        If Len(TextBoxnrgrupobusMR.Text) > 2 Then
            Cursor = Cursors.Default
            ListBoxnrgrupo.Visible = True

            Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            CONN.Open()
            If CONN.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim SqlCommand2 As New SqlCommand("SELECT distinct usgrupo FROM SHERCOGESTIONHOTEL.dbo.CLIENTESRESERVA 
            where usgrupo like '%' + @grupo + '%'
            ORDER BY usgrupo ", CONN)
            SqlCommand2.Parameters.AddWithValue("@grupo", TextBoxnrgrupobusMR.Text)
            Dim Dt2 As DataTable = New DataTable()
            Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)
            Try
                Da2.Fill(Dt2)
            Catch ex As Exception
                MsgBox("Error al buscar el grupo", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            With ListBoxnrgrupo
                .DataSource = Dt2
                .DisplayMember = "usgrupo"
                .ValueMember = "usgrupo"
            End With
            CONN.Close()
        End If
    End Sub

    Private Sub ListBoxnrgrupo_Click(sender As Object, e As EventArgs) Handles ListBoxnrgrupo.Click
        If ListBoxnrgrupo.SelectedValue Is Nothing Then Exit Sub
        TextBoxnrgrupobusMR.Text = Convert.ToString(ListBoxnrgrupo.SelectedValue)
        ' Hidden after the text is set, because setting it runs the search and shows the list again.
        ListBoxnrgrupo.Visible = False
    End Sub

    Private Sub TextBoxpreciomr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxpreciomr.KeyPress
        Dim caracter As Char = e.KeyChar

        ' Verificar si la tecla pulsada no es un digito o punto decimal
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) AndAlso caracter <> "," Then
            e.Handled = True
        End If

        ' Verificar si la tecla pulsada es un punto decimal y si ya hay uno en el TextBox
        If caracter = "," AndAlso CType(sender, TextBox).Text.IndexOf(",") > -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub MaskedTextBox2_Click(sender As Object, e As EventArgs) Handles MaskedTextBox2.Click
        Me.MaskedTextBox2.SelectionStart = 0
    End Sub

    Private Sub Labelnremp_Click(sender As Object, e As EventArgs) Handles Labelnremp.Click
        TextBoxNREMPRMR.Focus()
    End Sub

    ''' <summary>
    ''' "Ver" beside the card: shows or hides the CVC.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBoxCVC.Visible = Not TextBoxCVC.Visible
    End Sub

    ''' <summary>
    ''' "Ver enviar correo": shows or hides the send button beside it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PictureBox1.Visible = Not PictureBox1.Visible
    End Sub

    ''' <summary>
    ''' Sends the reservation as shown to the customer's address, through the same server and account
    ''' as the restaurant confirmation in ReservaRest.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If Not Regex.IsMatch(TextBoxMRCorreo.Text.Trim, "^[a-zA-Z0-9._%+-]+@[a-zA-Z0-9.-]+\.[a-zA-Z]{2,}$") Then
            MsgBox("Correo mal puesto")
            Exit Sub
        End If

        Dim Cabecera = "https://hostalmiravista.example/images/Logo.png"
        Dim MiCliente As New SmtpClient()
        Dim MiEmail As New MailMessage()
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
            .[To].Add(TextBoxMRCorreo.Text.Trim)
            .Bcc.Add("info@hostalmiravista.example")
            .Subject = "Modificación reserva"
            .BodyEncoding = System.Text.Encoding.GetEncoding("iso-8859-1")
            'CUERPO DEL MENSAJE
            .Body = "<img src= " & Cabecera & " height=150 width=220 /><br/><br/>Desde el <strong><font color=""#005c82"">Hostal Miravista</font></strong>, le comunicamos que su reserva SE HA MODIFICADO <strong>CON ÉXITO.</strong><br/><br/><strong>Número de Reserva: </strong><font color=""#da8d1b"">" & LasVariables.mridreserva & "</font><br/><br/>NOMBRE: <strong><font color=""#da8d1b"">" & TextBoxNRNOMMR.Text.Trim & " " & TextBoxNR1APEMR.Text.Trim & " " & TextBoxNR2APEMR.Text.Trim & "</font></strong><br/>ENTRADA: <strong><font color=""#da8d1b"">" & Mid(DateTimePickerNRINIMR.Value, 1, 10) & "</font></strong><br/>SALIDA: <strong><font color=""#da8d1b"">" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "</font></strong><br/>Noches: <strong><font color=""#da8d1b"">" & TextBoxnrdiasMR.Text.Trim & "</font></strong><br/>Número de personas: <strong><font color=""#da8d1b"">" & TextBoxNRPAXMR.Text.Trim & "</font></strong><br/><br/>Este es un correo automático y no revisado. Si necesita asistencia o tiene alguna consulta, por favor, no responda a este mensaje<br/><br/>Teléfono Fijo: 910000000<br/>Teléfono Móvil: 600000000<br/>Correo Electrónico: info@hostalmiravista.example<br/>"
            'Esto es para el tema de que sea formato HTML
            .IsBodyHtml = True
            .Priority = MailPriority.Normal
        End With
        Try
            'Enviamos el mensaje 
            MiCliente.Send(MiEmail)
            MessageBox.Show("Su mensaje de correo ha sido enviado.", "Correo enviado", MessageBoxButtons.OK)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "Error al enviar correo", MessageBoxButtons.OK)
        End Try
    End Sub

End Class
