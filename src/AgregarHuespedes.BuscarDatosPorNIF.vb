' Looks up a client by the NIF typed into the form and fills the guest fields from the first
' matching row, or clears them when none matches. The handler opens its own connection and queries
' only rows flagged as guests. It reports connection failures, query failures and no-match cases
' through message boxes before returning.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    Private Sub ButtonNRBUSCANIF2_Click(sender As Object, e As EventArgs)

        Dim cnndel As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        Try
            ' Open errors are swallowed here, so the State check below is what decides whether to
            ' continue.
            cnndel.Open()
        Catch ex As Exception
        End Try
        If cnndel.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub

        End If

        Dim sqldel As SqlCommand
        Dim sdadel As SqlDataAdapter
        Dim ds As DataTable
        sqldel = New SqlCommand("SELECT USID,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USDNI,USDIRECCION,USCP
        ,USMUNICIPIO,USPROVINCIA,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USgrupo
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        WHERE USDNI = @dni and USESHUESPED=1", cnndel)
        ' The NIF is trimmed and sent as a parameter, so spaces around the typed value don't
        ' prevent a match.
        sqldel.Parameters.AddWithValue("@dni", TextBoxahdni2.Text.Trim)
        sdadel = New SqlDataAdapter(sqldel)
        ds = New DataTable
        sqldel.CommandTimeout = 100

        Try

            ' Fill uses the connection already opened and leaves it open, so each exit path below
            ' closes it explicitly.
            sdadel.Fill(ds)

        Catch ex As Exception
            MsgBox("No se ha podido obtener el NIF" & vbLf & ex.Message, vbCritical)
            cnndel.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' With no match, every field except the NIF box is cleared, which keeps the typed NIF so
        ' it can be corrected.
        If ds.Rows.Count = 0 Then
            cnndel.Close()
            MsgBox("No hay ningun cliente con ese NIF/CIF", vbCritical)
            TextBoxahnom.Text = ""
            TextBoxahape1.Text = ""
            TextBoxahape2.Text = ""
            TextBoxahcalle.Text = ""
            TextBoxahcp.Text = ""
            TextBoxahloc.Text = ""
            TextBoxahtelef.Text = ""
            TextBoxahprov.Text = ""
            TextBoxahemp.Text = ""
            TextBoxahemail.Text = ""
            TextBoxahobserva.Text = ""
            TextBoxahgrupo.Text = ""

        Else

            ' Only the first row is used if several guests share the NIF, and Convert.ToString
            ' turns DBNull into an empty string before trimming.
            TextBoxahgrupo.Text = Convert.ToString(ds.Rows(0)("USgrupo")).Trim
            TextBoxahape1.Text = Convert.ToString(ds.Rows(0)("USAPELLIDO1")).Trim
            TextBoxahape2.Text = Convert.ToString(ds.Rows(0)("USAPELLIDO2")).Trim
            TextBoxahnom.Text = Convert.ToString(ds.Rows(0)("USNOMBRE")).Trim
            TextBoxahemp.Text = Convert.ToString(ds.Rows(0)("USEMPRESA")).Trim
            TextBoxahdni2.Text = Convert.ToString(ds.Rows(0)("USDNI")).Trim
            TextBoxahcp.Text = Convert.ToString(ds.Rows(0)("USCP")).Trim
            TextBoxahcalle.Text = Convert.ToString(ds.Rows(0)("USDIRECCION")).Trim
            TextBoxahloc.Text = Convert.ToString(ds.Rows(0)("USMUNICIPIO")).Trim
            TextBoxahprov.Text = Convert.ToString(ds.Rows(0)("USPROVINCIA")).Trim
            TextBoxahtelef.Text = Convert.ToString(ds.Rows(0)("USTELEFONOMOVIL")).Trim
            TextBoxahemail.Text = Convert.ToString(ds.Rows(0)("USEMAIL")).Trim
            TextBoxahobserva.Text = Convert.ToString(ds.Rows(0)("USOBSERVACION")).Trim
            PictureBoxahsalir.Select()
            ' Removes the grid's default selection of its first row, and is guarded so an empty
            ' grid is skipped.
            If DataGridViewahhabdisp.Rows.Count > 0 Then DataGridViewahhabdisp.Rows(0).Selected = False

            cnndel.Close()
        End If




    End Sub
End Class
