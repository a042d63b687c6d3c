Imports System.Reflection

Namespace My

    Partial Friend Class MyApplication
        ' Under Mono only: see ClicCabeceraFila.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then System.Windows.Forms.Application.AddMessageFilter(New ClicCabeceraFila)
        End Sub
    End Class

    ''' <summary>
    ''' Mono 6.8's DataGridView raises no event at all for a click on a row header, and the screens show a row's details
    ''' from RowHeaderMouseClick (invoices, reservations, suppliers, tasks...) and act on a double click of it (the key of
    ''' a room in Gestión de reservas). For such a click this filter selects the row and raises RowHeaderMouseClick, and
    ''' for a double click RowHeaderMouseDoubleClick, as Windows does.
    ''' </summary>
    Friend Class ClicCabeceraFila
        Implements IMessageFilter

        Private Const WM_LBUTTONUP As Integer = &H202, WM_LBUTTONDBLCLK As Integer = &H203

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_LBUTTONUP AndAlso m.Msg <> WM_LBUTTONDBLCLK Then Return False
            Dim rejilla = TryCast(Control.FromHandle(m.HWnd), DataGridView)
            If rejilla Is Nothing Then Return False
            Dim x = CShort(m.LParam.ToInt32() And &HFFFF), y = CShort(m.LParam.ToInt32() >> 16)
            Dim zona = rejilla.HitTest(x, y)
            If zona.Type <> DataGridViewHitTestType.RowHeader OrElse zona.RowIndex < 0 Then Return False
            If rejilla.SelectionMode = DataGridViewSelectionMode.FullRowSelect OrElse rejilla.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect Then
                rejilla.ClearSelection()
                rejilla.Rows(zona.RowIndex).Selected = True
            End If
            Try
                GetType(DataGridView).GetMethod(If(m.Msg = WM_LBUTTONUP, "OnRowHeaderMouseClick", "OnRowHeaderMouseDoubleClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla,
                    {New DataGridViewCellMouseEventArgs(-1, zona.RowIndex, x, y, New MouseEventArgs(MouseButtons.Left, If(m.Msg = WM_LBUTTONUP, 1, 2), x, y, 0))})
            Catch ex As TargetInvocationException
                System.Windows.Forms.Application.OnThreadException(ex.InnerException) ' as for any other event handler
            End Try
            Return False
        End Function
    End Class
End Namespace
