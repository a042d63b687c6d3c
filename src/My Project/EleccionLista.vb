Imports System.Reflection

Namespace My

    Partial Friend Class MyApplication
        ' Under Mono only: see EleccionLista.
        Private Sub MyApplication_StartupLista(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then System.Windows.Forms.Application.AddMessageFilter(New EleccionLista)
        End Sub
    End Class

    ''' <summary>
    ''' The screens bind a ComboBox and then blank its text (.Text = ""), which leaves the first item selected behind an
    ''' empty box. Picking that first item from the list then shows nothing under Mono 6.8, because the index does not
    ''' change, and the screens read the box's Text ("No se ha puesto el proveedor"). On Windows the pick always writes
    ''' the item's text into the box; after a click in a drop-down list this filter does the same.
    ''' </summary>
    Friend Class EleccionLista
        Implements IMessageFilter

        Private Const WM_LBUTTONUP As Integer = &H202

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_LBUTTONUP Then Return False
            Dim lista = Control.FromHandle(m.HWnd)
            If lista Is Nothing OrElse lista.GetType().FullName <> "System.Windows.Forms.ComboBox+ComboListBox" Then Return False
            Dim combo = TryCast(lista.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(lista), ComboBox)
            If combo Is Nothing Then Return False
            ' After the list has handled the click.
            combo.BeginInvoke(New Action(Sub()
                                             If combo.SelectedIndex >= 0 AndAlso combo.Text <> combo.GetItemText(combo.SelectedItem) Then
                                                 combo.Text = combo.GetItemText(combo.SelectedItem)
                                             End If
                                         End Sub))
            Return False
        End Function
    End Class
End Namespace
