Imports System.Reflection

''' <summary>
''' Answers the program's modal dialogs while a test drives a screen through its own handlers: MsgBox (Mono's
''' MessageBoxForm), InputBox (a plain Form with a TextBox) and the program's own modal forms. Each answer is taken
''' from a queue: a MsgBoxResult/DialogResult, a String for an InputBox, or an Action(Of Form) for a program form.
''' The texts of the MsgBox and InputBox dialogs are recorded in Textos.
''' </summary>
Public Module Dialogos
    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly Cola As New Queue(Of Object)
    Private WithEvents Reloj As Timer
    Private ReadOnly Vistos As New HashSet(Of Form)

    Public Sub Responder(ParamArray respuestas() As Object)
        Textos.Clear()
        Cola.Clear()
        Vistos.Clear()
        For Each r In respuestas
            Cola.Enqueue(r)
        Next
        If Reloj Is Nothing Then
            Reloj = New Timer With {.Interval = 40}
            Reloj.Start()
        End If
    End Sub

    Public Function Todo() As String
        Return String.Join(vbLf, Textos)
    End Function

    ''' <summary>Runs the message loop until the condition holds or the time runs out.</summary>
    Public Function Esperar(condicion As Func(Of Boolean), Optional segundos As Double = 10) As Boolean
        Dim fin = DateTime.Now.AddSeconds(segundos)
        Do Until condicion()
            If DateTime.Now > fin Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Clicks a picture button through its Click event, as the user does.</summary>
    Public Sub Pulsar(boton As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boton, {EventArgs.Empty})
    End Sub

    ''' <summary>Selects the row and clicks (or double-clicks) its header, as the user picks a row.</summary>
    Public Sub CabeceraFila(rejilla As DataGridView, fila As Integer, Optional doble As Boolean = False)
        rejilla.ClearSelection()
        rejilla.CurrentCell = rejilla.Rows(fila).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        rejilla.Rows(fila).Selected = True
        GetType(DataGridView).GetMethod(If(doble, "OnRowHeaderMouseDoubleClick", "OnRowHeaderMouseClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla,
            {New DataGridViewCellMouseEventArgs(-1, fila, 0, 0, New MouseEventArgs(MouseButtons.Left, If(doble, 2, 1), 0, 0, 0))})
    End Sub

    ''' <summary>An empty folder for the files a screen writes.</summary>
    Public Function CarpetaVacia(nombre As String) As String
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "selbevel-" & nombre)
        If IO.Directory.Exists(ruta) Then IO.Directory.Delete(ruta, True)
        IO.Directory.CreateDirectory(ruta)
        Return ruta
    End Function

    ''' <summary>
    ''' The text of a PDF's first page as its content stream holds it. The PDF library leaves a screen's FileStream
    ''' (opened FileShare.None) to its finalizer, and Mono refuses to open the file again in this process before it runs.
    ''' </summary>
    Public Function TextoPDF(fichero As String) As String
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim lector As New iTextSharp.text.pdf.PdfReader(fichero)
        Return Text.Encoding.GetEncoding(1252).GetString(lector.GetPageContent(1))
    End Function

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        ' A dialog that shows the same form again (a FolderBrowserDialog used twice) is answered again.
        Vistos.RemoveWhere(Function(v) Not v.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Vistos.Contains(f) OrElse Not f.Visible Then Continue For
            Dim respuesta As Object = If(Cola.Count > 0, Cola.Peek(), Nothing)
            If f.GetType().Name = "MessageBoxForm" Then
                Vistos.Add(f)
                Textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                If TypeOf respuesta Is MsgBoxResult OrElse TypeOf respuesta Is DialogResult Then
                    Cola.Dequeue()
                    f.DialogResult = CType(CInt(respuesta), DialogResult)
                Else
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf f.GetType() Is GetType(Form) Then
                Vistos.Add(f)
                Dim caja = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                Textos.Add(String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                If TypeOf respuesta Is String Then
                    Cola.Dequeue()
                    caja.Text = CStr(respuesta)
                    f.DialogResult = DialogResult.OK
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            ElseIf TypeOf respuesta Is Action(Of Form) Then
                Vistos.Add(f)
                Cola.Dequeue()
                CType(respuesta, Action(Of Form))(f)
            End If
        Next
    End Sub
End Module
