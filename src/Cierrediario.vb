' Runs the daily cash closing. On load, the form reads the previous closing's fund and the totals
' of the invoices not yet closed. Three click handlers compare the amounts the user counted with
' those totals. Two of them (PictureBox1 and PictureBox4) only recalculate; PictureBox2 also saves
' the closing when the counted cash, card and BI amounts match exactly. UltimaFacturaContada is
' shared state: it is set during load and later limits which invoices the closing marks as closed,
' so the load has to succeed before a closing can run.
Imports System.Data.SqlClient
Public Class CierreDiario
    ''' <summary>The highest invoice number when the amounts were read at load; the closing closes only up to it.</summary>
    Dim UltimaFacturaContada As Integer = 0

    ''' <summary>
    ''' Fills the read-only side of the form. On any failure it shows a message and exits, which
    ''' leaves UltimaFacturaContada at 0 and the programmed boxes as they were.
    ''' </summary>
    Private Sub CierreDiario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ConexionC As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            ConexionC.Open()
        Catch ex As Exception
        End Try
        ' Errors from Open are swallowed here, and the connection state decides instead, so a
        ' server that cannot be reached gives this message rather than an exception.
        If ConexionC.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'sacar el fondo de caja de ayer 
        Dim FONDOAYERC As New SqlCommand("SELECT CRRFONDOCAJAHOY from cierre where crrid = (SELECT MAX(crrid) from cierre )", ConexionC)
        Dim DA_FONDOAYERC As New SqlDataAdapter(FONDOAYERC)
        Dim DT_FONDOAYERC As New DataTable
        FONDOAYERC.CommandTimeout = 100
        Try
            DA_FONDOAYERC.Fill(DT_FONDOAYERC)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el ultimo fondo de caja" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionC.Close()
            Exit Sub
        End Try
        ' The highest crrid row's CRRFONDOCAJAHOY, saved by the previous closing, becomes today's
        ' fund from yesterday. If cierre has no rows, there is no fund carried over.
        If DT_FONDOAYERC.Rows.Count > 0 Then
            TextBoxFONDOAYER.Text = Trim(Convert.ToString(DT_FONDOAYERC.Rows(0).Item("CRRFONDOCAJAHOY")))
        Else
            TextBoxFONDOAYER.Text = "0"
        End If
        Dim Fecha = Mid(Date.Now, 1, 10)
        'Buscar las cantidades antes de cerrar 
        Dim CANTIDADESC As New SqlCommand("SELECT DISTINCT --FACFECHAPAGO,     
        ISNULL(sum(FACEFECTIVO),0) as FACEFECTIVO," & "ISNULL(sum(FACTARJETA),0) as FACTARJETA," & vbCrLf &
"	     ISNULL(sum(FACTRANSFERENCIA),0) AS FACTRANSFERENCIA,ISNULL(SUM(FACBIZUM),0) AS FACBIZUM,(SELECT ISNULL(MAX(FACNUM),0) FROM FACTURAS) AS ULTIMAFACTURA
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        WHERE --FACFECHAPAGO = '" & Fecha & "' AND 
        FACCERRADA = 0 and FACNUM not in (SELECT FACRNUMFAC  FROM FACTURASRECTIFICATIVAS)
        --GROUP BY FACFECHAPAGO", ConexionC)
        ' The query above has aggregates and no GROUP BY, so it returns exactly one row even when
        ' no invoice matches, and ISNULL turns those empty sums into 0. Only invoices with
        ' FACCERRADA = 0 that are not listed in FACTURASRECTIFICATIVAS are summed.
        Dim DA_CANTIDADESC As New SqlDataAdapter(CANTIDADESC)
        Dim DT_CANTIDADESC As New DataTable
        CANTIDADESC.CommandTimeout = 100
        Try
            DA_CANTIDADESC.Fill(DT_CANTIDADESC)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            ConexionC.Close()
            Exit Sub
        End Try
        ' Rows(0) is always present because of the single-row aggregate, so this indexing cannot
        ' miss once Fill has succeeded.
        TextBoxEFPROG.Text = Trim(Convert.ToString(DT_CANTIDADESC.Rows(0).Item("FACEFECTIVO")))
        TextBoxTJPROG.Text = Trim(Convert.ToString(DT_CANTIDADESC.Rows(0).Item("FACTARJETA")))
        TextBoxTRPROG.Text = Trim(Convert.ToString(DT_CANTIDADESC.Rows(0).Item("FACTRANSFERENCIA")))
        TextBoxBIPROG.Text = Trim(Convert.ToString(DT_CANTIDADESC.Rows(0).Item("FACBIZUM")))
        ' ULTIMAFACTURA is the maximum FACNUM over the whole FACTURAS table, not just the summed
        ' invoices. For example, with invoices 1 to 40 in the table, of which 35 to 40 are open,
        ' it is 40; for an empty table it is 0.
        UltimaFacturaContada = DT_CANTIDADESC.Rows(0).Item("ULTIMAFACTURA")
        ConexionC.Close()

    End Sub

    ''' <summary>
    ''' Recomputes the differences and totals from the counted amounts without touching the
    ''' database. PictureBox4 runs the same steps.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' The Text-to-number conversions below use the current culture, so dots are turned into
        ' commas to match a comma decimal separator.
        TextBoxTJREAL.Text = Replace(TextBoxTJREAL.Text, ".", ",")
        TextBoxBIREAL.Text = Replace(TextBoxBIREAL.Text, ".", ",")
        TextBoxFONDOHOY.Text = Replace(TextBoxFONDOHOY.Text, ".", ",")
        TextBoxEFREAL.Text = Replace(TextBoxEFREAL.Text, ".", ",")

        ' Only the three counted boxes are checked here; the programmed boxes were filled from the
        ' database at load.
        If Not CamposContadosValidos(TextBoxEFREAL, TextBoxTJREAL, TextBoxBIREAL) Then Exit Sub
        ' Subtracting two strings makes VB convert both to Double. For example, "120,5" minus
        ' "100" gives 20.5, which shows as "20,5" and turns the box pink; only an exact "0" turns
        ' it green.
        TextBoxDIFEFE.Text = TextBoxEFREAL.Text - TextBoxEFPROG.Text
        If TextBoxDIFEFE.Text <> "0" Then
            TextBoxDIFEFE.BackColor = Color.LightPink
        Else

            TextBoxDIFEFE.BackColor = Color.LightGreen
        End If
        TextBoxDIFTJ.Text = TextBoxTJREAL.Text - TextBoxTJPROG.Text
        If TextBoxDIFTJ.Text <> "0" Then
            TextBoxDIFTJ.BackColor = Color.LightPink
        Else

            TextBoxDIFTJ.BackColor = Color.LightGreen
        End If
        TextBoxDIFBI.Text = TextBoxBIREAL.Text - TextBoxBIPROG.Text
        If TextBoxDIFBI.Text <> "0" Then
            TextBoxDIFBI.BackColor = Color.LightPink
        Else

            TextBoxDIFBI.BackColor = Color.LightGreen
        End If
        ' The differences are read back from their boxes, so each total uses the values as
        ' displayed. Transfers have no counted box and so have no difference.
        Dim TJ As Double = TextBoxDIFTJ.Text
        Dim EFE As Double = TextBoxDIFEFE.Text
        Dim BI As Double = TextBoxDIFBI.Text
        Dim T As Double
        T = TJ + EFE + BI
        TextBoxDIFTOTAL.Text = T
        If TextBoxDIFTOTAL.Text <> "0" Then
            TextBoxDIFTOTAL.BackColor = Color.LightPink
        Else

            TextBoxDIFTOTAL.BackColor = Color.LightGreen
        End If
        ' The real total adds card, cash and BI only. With counted 100, 50 and 20 it is 170.
        Dim TJR As Double = TextBoxTJREAL.Text
        Dim EFR As Double = TextBoxEFREAL.Text
        Dim BIR As Double = TextBoxBIREAL.Text
        Dim CAJATOTALREAL As Double
        CAJATOTALREAL = TJR + EFR + BIR
        TextBoxCOTALCRRreal.Text = CAJATOTALREAL

        ' The programmed total also adds transfers. With 100, 50, 20 and TR 30 it is 200, so the
        ' two totals differ by the transfer amount even when every difference is zero.
        Dim TJP As Double = TextBoxTJPROG.Text
        Dim EFP As Double = TextBoxEFPROG.Text
        Dim BIP As Double = TextBoxBIPROG.Text
        Dim TRP As Double = TextBoxTRPROG.Text
        Dim CAJATOTALPROG As Double
        CAJATOTALPROG = TJP + EFP + BIP + TRP
        TextBoxtptalcrrprog.Text = CAJATOTALPROG
    End Sub

    ''' <summary>
    ''' Recalculates like PictureBox1 and then, only when all three differences are zero, asks for a
    ''' date and saves the closing.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        TextBoxTJREAL.Text = Replace(TextBoxTJREAL.Text, ".", ",")
        TextBoxBIREAL.Text = Replace(TextBoxBIREAL.Text, ".", ",")
        TextBoxFONDOHOY.Text = Replace(TextBoxFONDOHOY.Text, ".", ",")
        TextBoxEFREAL.Text = Replace(TextBoxEFREAL.Text, ".", ",")
        ' FONDOHOY is also validated here because its value is stored by the closing.
        If Not CamposContadosValidos(TextBoxEFREAL, TextBoxTJREAL, TextBoxBIREAL, TextBoxFONDOHOY) Then Exit Sub

        TextBoxDIFEFE.Text = TextBoxEFREAL.Text - TextBoxEFPROG.Text
        If TextBoxDIFEFE.Text <> "0" Then
            TextBoxDIFEFE.BackColor = Color.LightPink
        Else

            TextBoxDIFEFE.BackColor = Color.LightGreen
        End If
        TextBoxDIFTJ.Text = TextBoxTJREAL.Text - TextBoxTJPROG.Text
        If TextBoxDIFTJ.Text <> "0" Then
            TextBoxDIFTJ.BackColor = Color.LightPink
        Else

            TextBoxDIFTJ.BackColor = Color.LightGreen
        End If
        TextBoxDIFBI.Text = TextBoxBIREAL.Text - TextBoxBIPROG.Text
        If TextBoxDIFBI.Text <> "0" Then
            TextBoxDIFBI.BackColor = Color.LightPink
        Else

            TextBoxDIFBI.BackColor = Color.LightGreen
        End If
        Dim TJ As Double = TextBoxDIFTJ.Text
        Dim EFE As Double = TextBoxDIFEFE.Text
        Dim BI As Double = TextBoxDIFBI.Text
        Dim T As Double
        T = TJ + EFE + BI
        TextBoxDIFTOTAL.Text = T
        If TextBoxDIFTOTAL.Text <> "0" Then
            TextBoxDIFTOTAL.BackColor = Color.LightPink
        Else

            TextBoxDIFTOTAL.BackColor = Color.LightGreen
        End If
        Dim TJR As Double = TextBoxTJREAL.Text
        Dim EFR As Double = TextBoxEFREAL.Text
        Dim BIR As Double = TextBoxBIREAL.Text
        Dim CAJATOTALREAL As Double
        CAJATOTALREAL = TJR + EFR + BIR
        TextBoxCOTALCRRreal.Text = CAJATOTALREAL

        Dim TJP As Double = TextBoxTJPROG.Text
        Dim EFP As Double = TextBoxEFPROG.Text
        Dim BIP As Double = TextBoxBIPROG.Text
        Dim TRP As Double = TextBoxTRPROG.Text
        Dim CAJATOTALPROG As Double
        CAJATOTALPROG = TJP + EFP + BIP + TRP
        TextBoxtptalcrrprog.Text = CAJATOTALPROG

        ' The Decimal conversions parse the difference texts that were just written. Any nonzero
        ' difference, however small, leads to the Else branch.
        Dim C1 As Decimal = TextBoxDIFTJ.Text
        Dim C2 As Decimal = TextBoxDIFEFE.Text
        Dim C3 As Decimal = TextBoxDIFBI.Text
        If Convert.ToDouble(C1) = "0" And Convert.ToDouble(C2) = "0" And Convert.ToDouble(C3) = "0" Then
            'PROCEDO AL CIERRE 
            'Conexion de la BBDD 
            Dim ConexionSh As New SqlConnection(CadenaConexionPrivaviaH)
            Try
                ConexionSh.Open()
            Catch ex As Exception
            End Try
            ' This is the same swallowed-Open pattern as in the load. Nothing has been written yet
            ' at this point.
            If ConexionSh.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If
            'PASO UNO INSERT EN CIERRE 
            'fecha de cierre 
            Dim ANO = Mid(Date.Now, 1, 10)
            Dim DAY = Mid(Date.Now, 1, 2)
            Dim MES = Mid(Date.Now, 4, 2)
            Dim YEAR = Mid(Date.Now, 7, 4)

            Dim FormFecha As New FechaCierre
            Dim FECHA As String

            ' The closing date comes from the FechaCierre dialog's InputText. Cancelling closes
            ' the connection before any transaction starts.
            If FormFecha.ShowDialog() = DialogResult.OK Then
                FECHA = FormFecha.InputText
            Else
                MessageBox.Show("El usuario canceló la entrada.")
                ConexionSh.Close()
                Exit Sub
            End If

            'los reales 

            TextBoxTJREAL.Text = Replace(TextBoxTJREAL.Text, ".", ",")
            TextBoxBIREAL.Text = Replace(TextBoxBIREAL.Text, ".", ",")
            TextBoxFONDOHOY.Text = Replace(TextBoxFONDOHOY.Text, ".", ",")
            TextBoxEFREAL.Text = Replace(TextBoxEFREAL.Text, ".", ",")

            ' String.Format with a String argument returns the text unchanged, so each Decimal is
            ' the box text parsed with the current culture.
            Dim TJRD As Decimal = String.Format("{0:N2}", TextBoxTJREAL.Text)
            Dim EFRD As Decimal = String.Format("{0:N2}", TextBoxEFREAL.Text)
            Dim BIRD As Decimal = String.Format("{0:N2}", TextBoxBIREAL.Text)
            'lo progrmado
            Dim TJPD As Decimal = String.Format("{0:N2}", TextBoxTJPROG.Text)
            Dim EFPD As Decimal = String.Format("{0:N2}", TextBoxEFPROG.Text)
            Dim BIPD As Decimal = String.Format("{0:N2}", TextBoxBIPROG.Text)
            Dim TRPD As Decimal = String.Format("{0:N2}", TextBoxTRPROG.Text)

            ' FOH is stored as CRRFONDOCAJAHOY, which the next load reads back as the fund from
            ' yesterday. FOA stores the value that was loaded into TextBoxFONDOAYER.
            Dim FOH As Decimal = String.Format("{0:N2}", TextBoxFONDOHOY.Text)
            Dim FOA As Decimal = String.Format("{0:N2}", TextBoxFONDOAYER.Text)

            ' Steps run in this order: insert the closing, close the invoices, write the trace.
            ' They run in one transaction, so an error in a later step undoes the earlier
            ' ones.
            Dim ConsultaC_ As New SqlCommand("insert into cierre (CRRFECHACIERRE,CRREMPLEADO,CRRFECHAACCION,CRREFECTIVOPROG,CRREFECTIVOREAL,CRRTARJETAPROG,CRRTARJETAREAL
        ,CRRTRANSFERENCIA,CRRBUZUMPROG,CRRBIZUMREAL,CRRFONDOCAJAHOY,CRRFONDPCAJAAYER )
        values (@fecha,'" & IDEmpleado & "','" & Date.Now & "',@param1,@param2,@param3,@param4,@param5,@param6,@param7,@param8,@param9)", ConexionSh)


            Dim DA_Consulta_ As New SqlDataAdapter(ConsultaC_)
            Dim DT_Consulta_ As New DataTable
            ConsultaC_.CommandTimeout = 100
            ' While a transaction is pending, each command on this connection has to be given
            ' TransC, which is why every command below sets Transaction.
            Dim TransC As SqlTransaction = ConexionSh.BeginTransaction()
            ConsultaC_.Transaction = TransC
            Try

                ' The parameters follow the column order: the cash programmed and real amounts,
                ' the card programmed and real amounts, transfers, the BI programmed and real
                ' amounts, then today's fund and yesterday's fund. A null date becomes an empty
                ' string.
                ConsultaC_.Parameters.AddWithValue("@fecha", If(FECHA, String.Empty))
                ConsultaC_.Parameters.AddWithValue("@param1", EFPD)
                ConsultaC_.Parameters.AddWithValue("@param2", EFRD)
                ConsultaC_.Parameters.AddWithValue("@param3", TJPD)
                ConsultaC_.Parameters.AddWithValue("@param4", TJRD)
                ConsultaC_.Parameters.AddWithValue("@param5", TRPD)
                ConsultaC_.Parameters.AddWithValue("@param6", BIPD)
                ConsultaC_.Parameters.AddWithValue("@param7", BIRD)
                ConsultaC_.Parameters.AddWithValue("@param8", FOH)
                ConsultaC_.Parameters.AddWithValue("@param9", FOA)

                ' Fill on an insert executes it and leaves DT_Consulta_ empty. On an error, the
                ' handler exits without committing.
                DA_Consulta_.Fill(DT_Consulta_)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                ConexionSh.Close()
                Exit Sub
            End Try
            'PASO DOS PASAR FACTURAS CERRADA = 0 a cerradas = 1
            ' Only the invoices there were when the amounts were read: one made since then waits for the next closing.
            Dim ConsultaC2_ As New SqlCommand("update FACTURAS set FACCERRADA = 1 where FACCERRADA = 0 and FACNUM <= @ultima", ConexionSh)
            ' This update has no FACTURASRECTIFICATIVAS filter, so open invoices that the load
            ' left out of the sums are closed as well if they are at or below @ultima.
            ConsultaC2_.Parameters.AddWithValue("@ultima", UltimaFacturaContada)


            Dim DA_Consulta2_ As New SqlDataAdapter(ConsultaC2_)
            Dim DT_Consulta2_ As New DataTable
            ConsultaC2_.CommandTimeout = 100
            ConsultaC2_.Transaction = TransC
            Try
                DA_Consulta2_.Fill(DT_Consulta2_)
            Catch ex As Exception
                MsgBox("No se ha podido actualizar las facturas para cerrarlas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                ConexionSh.Close()
                Exit Sub
            End Try
            'paso 3 trazarr 
            Dim ConsultaC3_ As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZIDACCION,TZOBSERVACION)
                        values ('" & Date.Now & "','" & IDEmpleado & "',16,
                        @observacion)", ConexionSh)
            ' The trace text includes the date typed in the dialog, and it is written in the same
            ' transaction as the closing.
            ConsultaC3_.Parameters.AddWithValue("@observacion", "Cierre de caja del dia " & FECHA)


            Dim DA_Consulta3_ As New SqlDataAdapter(ConsultaC3_)
            Dim DT_Consulta3_ As New DataTable
            ConsultaC3_.CommandTimeout = 100
            ConsultaC3_.Transaction = TransC
            Try
                DA_Consulta3_.Fill(DT_Consulta3_)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                ConexionSh.Close()
                Exit Sub
            End Try

            ' Nothing from the three steps is permanent until this commit.
            TransC.Commit()
            ConexionSh.Close()
            MsgBox("Cierre efectuado con exito", MsgBoxStyle.OkOnly)
            ' After a successful closing, every control whose Text is "Cierre diario" is removed
            ' from Principal's button panel, and then the form is disposed.
            For Each cb As Control In Principal.FlowLayoutBotones.Controls
                If cb.Text = "Cierre diario" Then
                    cb.Dispose()
                End If
            Next
            Me.Dispose()
            Me.Close()
        Else
            ' Nothing is saved and the connection is not opened when any difference is nonzero.
            MessageBox.Show("No es posible cerrar por descuadre")
        End If
    End Sub

    ''' <summary>
    ''' Performs the same recalculation as PictureBox1, without saving.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click

        TextBoxTJREAL.Text = Replace(TextBoxTJREAL.Text, ".", ",")
        TextBoxBIREAL.Text = Replace(TextBoxBIREAL.Text, ".", ",")
        TextBoxFONDOHOY.Text = Replace(TextBoxFONDOHOY.Text, ".", ",")
        TextBoxEFREAL.Text = Replace(TextBoxEFREAL.Text, ".", ",")
        If Not CamposContadosValidos(TextBoxEFREAL, TextBoxTJREAL, TextBoxBIREAL) Then Exit Sub

        TextBoxDIFEFE.Text = TextBoxEFREAL.Text - TextBoxEFPROG.Text
        If TextBoxDIFEFE.Text <> "0" Then
            TextBoxDIFEFE.BackColor = Color.LightPink
        Else

            TextBoxDIFEFE.BackColor = Color.LightGreen
        End If
        TextBoxDIFTJ.Text = TextBoxTJREAL.Text - TextBoxTJPROG.Text
        If TextBoxDIFTJ.Text <> "0" Then
            TextBoxDIFTJ.BackColor = Color.LightPink
        Else

            TextBoxDIFTJ.BackColor = Color.LightGreen
        End If
        TextBoxDIFBI.Text = TextBoxBIREAL.Text - TextBoxBIPROG.Text
        If TextBoxDIFBI.Text <> "0" Then
            TextBoxDIFBI.BackColor = Color.LightPink
        Else

            TextBoxDIFBI.BackColor = Color.LightGreen
        End If
        Dim TJ As Double = TextBoxDIFTJ.Text
        Dim EFE As Double = TextBoxDIFEFE.Text
        Dim BI As Double = TextBoxDIFBI.Text
        Dim T As Double
        T = TJ + EFE + BI
        TextBoxDIFTOTAL.Text = T
        If TextBoxDIFTOTAL.Text <> "0" Then
            TextBoxDIFTOTAL.BackColor = Color.LightPink
        Else

            TextBoxDIFTOTAL.BackColor = Color.LightGreen
        End If
        Dim TJR As Double = TextBoxTJREAL.Text
        Dim EFR As Double = TextBoxEFREAL.Text
        Dim BIR As Double = TextBoxBIREAL.Text
        Dim CAJATOTALREAL As Double
        CAJATOTALREAL = TJR + EFR + BIR
        TextBoxCOTALCRRreal.Text = CAJATOTALREAL

        Dim TJP As Double = TextBoxTJPROG.Text
        Dim EFP As Double = TextBoxEFPROG.Text
        Dim BIP As Double = TextBoxBIPROG.Text
        Dim TRP As Double = TextBoxTRPROG.Text
        Dim CAJATOTALPROG As Double
        CAJATOTALPROG = TJP + EFP + BIP + TRP
        TextBoxtptalcrrprog.Text = CAJATOTALPROG
    End Sub

    ''' <summary>
    ''' Leaves without saving. It removes the "Cierre diario" buttons from Principal and disposes
    ''' the form, just as a successful closing does.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        For Each cb As Control In Principal.FlowLayoutBotones.Controls
            If cb.Text = "Cierre diario" Then
                cb.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks the boxes in the order they are passed. The first box that IsNumeric rejects shows
    ''' the message, gets focus and makes the function return False, so at most one message appears
    ''' per call. With no boxes passed, it returns True.
    ''' </summary>
    Private Function CamposContadosValidos(ParamArray campos() As TextBox) As Boolean
        For Each t As TextBox In campos
            If Not IsNumeric(t.Text) Then
                MessageBox.Show("Introduzca un importe válido")
                t.Focus()
                Return False
            End If
        Next
        Return True
    End Function
End Class
