Partial Public Class GestionReservasRest
    Inherits System.Windows.Forms.Form

    Private Sub DataGridViewgrrt_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewgrrt.RowHeaderMouseDoubleClick

        For Each row As DataGridViewRow In DataGridViewgrrt.SelectedRows

            ' The first non-restaurant row ends the whole handler, so no later selected row is
            ' opened, even a valid one.
            If row.Cells("habitacion").Value <> "Rest" Then
                MsgBox("Solo reservas de restaurante")
                Exit Sub
            End If
            mridreservar = row.Cells("RESRID").Value
            ' Keeps only the first ten characters of the date text, dropping any time part after
            ' them.
            mrfechar = Mid(row.Cells("RESRFECHARES").Value, 1, 10)
            mrPAXr = row.Cells("RESRPAX").Value
            If Not row.Cells("RESROBSERVACION").Value Is DBNull.Value Then
                mrobservar = row.Cells("RESROBSERVACION").Value
            Else
                mrobservar = ""
            End If

            mrnombrer = row.Cells("RESRNOMBRECOMPLETO").Value
            mrtelefr = row.Cells("RESRTELEFONO").Value
            mrcorreor = row.Cells("RESREMAIL").Value
            mrcomedor = row.Cells("COMNOMBRE").Value
            mrservicior = row.Cells("tipocomida").Value
            ' Convert.ToString turns a DBNull hour into an empty string instead of failing.
            mrhorar = Convert.ToString(row.Cells("RESRHORA").Value)
            VerTrazasRt = row.Cells("RESRID").Value
            ' Modal, so selected rows open one after another.
            ModificarResRest.ShowDialog()
        Next

    End Sub

    Private Sub Checkpornumhab_CheckedChanged(sender As Object, e As EventArgs) Handles Checkpornumhab.CheckedChanged
        If Checkpornumhab.Checked = True Then
            Checkporresv.Checked = False
            CheckBoxGupCant.Checked = False
        End If
        ' Runs after the clearing above, so unchecking the last selected box falls back to
        ' grouping by quantity.
        If CheckBoxGupCant.Checked = False And Checkporresv.Checked = False And Checkpornumhab.Checked = False Then
            CheckBoxGupCant.Checked = True
        End If
    End Sub
    Private Sub Checkporresv_CheckedChanged(sender As Object, e As EventArgs) Handles Checkporresv.CheckedChanged
        If Checkporresv.Checked = True Then
            Checkpornumhab.Checked = False
            CheckBoxGupCant.Checked = False
        End If
        If CheckBoxGupCant.Checked = False And Checkporresv.Checked = False And Checkpornumhab.Checked = False Then
            CheckBoxGupCant.Checked = True
        End If
    End Sub

End Class
