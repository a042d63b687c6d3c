' Stand-in for Excel automation (namespace Microsoft.Office.Interop.Excel). There is no Office and
' no COM on these machines, so these classes do the work with ClosedXML instead: Workbooks.Open
' reads the real .xlsx file, a new workbook is built in memory, and when the program shows it to
' the user (Application.Visible = True) it is written as a real .xlsx file and opened with
' Process.Start, as the program opens its other files. Only the types and members that the
' program calls are here, early- or late-bound.
Imports System.IO
Imports ClosedXML.Excel

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>One Excel instance: its open workbooks and whether the user sees them.</summary>
    Public Class Application
        Private ReadOnly _workbooks As New Workbooks()
        Private _visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The sheets of the active workbook, the one opened or added last.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _workbooks.Active.Worksheets
            End Get
        End Property

        ''' <summary>Making Excel visible shows every open workbook to the user.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each libro In _workbooks.Open_
                        libro.Show()
                    Next
                End If
            End Set
        End Property

        ''' <summary>Ends the instance; open workbooks are dropped unsaved.</summary>
        Public Sub Quit()
            For Each libro In _workbooks.Open_.ToArray()
                libro.Close(False)
            Next
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Open_ As New List(Of Workbook)

        Friend ReadOnly Property Active As Workbook
            Get
                If Open_.Count = 0 Then Throw New System.Runtime.InteropServices.COMException("No hay ningún libro abierto.")
                Return Open_(Open_.Count - 1)
            End Get
        End Property

        ''' <summary>A new workbook with one empty sheet, as Excel starts one.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book As New XLWorkbook()
            book.Worksheets.Add("Hoja1")
            Return Track(New Workbook(book, Nothing))
        End Function

        ''' <summary>Opens the .xlsx file; a Windows path with backslashes works too.</summary>
        Public Function Open(Filename As String) As Workbook
            If Path.DirectorySeparatorChar <> "\"c Then Filename = Filename.Replace("\"c, Path.DirectorySeparatorChar)
            Return Track(New Workbook(New XLWorkbook(Filename), Path.GetFullPath(Filename)))
        End Function

        Private Function Track(libro As Workbook) As Workbook
            libro.Owner = Me
            Open_.Add(libro)
            Return libro
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Book As XLWorkbook
        Friend ReadOnly FullName As String
        Friend Owner As Workbooks
        Private ReadOnly _sheets As Sheets
        Private _shown As Boolean

        Friend Sub New(book As XLWorkbook, fullName As String)
            Me.Book = book
            Me.FullName = fullName
            _sheets = New Worksheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        ''' <summary>Closes the workbook; changes are kept only when SaveChanges is True.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) AndAlso FullName IsNot Nothing Then Book.Save()
            Owner.Open_.Remove(Me)
            Book.Dispose()
        End Sub

        ''' <summary>
        ''' Shows the workbook to the user: a new one is first written as the next free
        ''' Libro&lt;N&gt;.xlsx in the temporary folder's SelbeVel-excel folder.
        ''' </summary>
        Friend Sub Show()
            If _shown Then Return
            _shown = True
            Dim archivo As String = FullName
            If archivo Is Nothing Then
                Dim carpeta As String = Path.Combine(Path.GetTempPath(), "SelbeVel-excel")
                Directory.CreateDirectory(carpeta)
                Dim n As Integer = 0
                Do
                    n += 1
                    archivo = Path.Combine(carpeta, "Libro" & n & ".xlsx")
                Loop While File.Exists(archivo)
                Book.SaveAs(archivo)
            End If
            Process.Start(archivo)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, by position (from 1) or by name (any case).</summary>
    Public Class Sheets
        Private ReadOnly _libro As Workbook

        Friend Sub New(libro As Workbook)
            _libro = libro
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Dim nombre = TryCast(Index, String)
                For Each hoja In _libro.Book.Worksheets
                    If If(nombre Is Nothing, hoja.Position = CInt(Index), String.Equals(hoja.Name, nombre, StringComparison.OrdinalIgnoreCase)) Then
                        Return New Worksheet(hoja)
                    End If
                Next
                Throw New System.Runtime.InteropServices.COMException("Subíndice fuera del intervalo", &H8002000B)
            End Get
        End Property

        ''' <summary>Adds a sheet before the active one and makes it the active sheet.</summary>
        Public Function Add() As Object
            Dim hojas = _libro.Book.Worksheets
            Dim activa = If(hojas.FirstOrDefault(Function(h) h.TabActive), hojas.First())
            Dim n As Integer = hojas.Count + 1
            While hojas.Contains("Hoja" & n)
                n += 1
            End While
            Dim nueva = hojas.Add("Hoja" & n, activa.Position)
            For Each hoja In hojas
                hoja.TabActive = False
                hoja.TabSelected = False
            Next
            nueva.TabActive = True
            nueva.TabSelected = True
            Return New Worksheet(nueva)
        End Function
    End Class

    ''' <summary>The type of a workbook's sheet collection, as the program declares it.</summary>
    Public Class Worksheets
        Inherits Sheets

        Friend Sub New(libro As Workbook)
            MyBase.New(libro)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(sheet As IXLWorksheet)
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, RangeKind.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, RangeKind.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, RangeKind.Columns)
            End Get
        End Property

        ''' <summary>The block between two cells (Range objects or addresses such as "A1").</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a = AsRange(Cell1)
                Dim b = If(Cell2 Is Nothing, a, AsRange(Cell2))
                Return New Range(Me, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2), RangeKind.Cells)
            End Get
        End Property

        ''' <summary>From the first to the last cell with a value or a format; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim usado = Sheet.RangeUsed(XLCellsUsedOptions.Contents Or XLCellsUsedOptions.NormalFormats)
                If usado Is Nothing Then Return New Range(Me, 1, 1, 1, 1, RangeKind.Cells)
                Dim a = usado.RangeAddress
                Return New Range(Me, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber, RangeKind.Cells)
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return New Shapes(Me)
            End Get
        End Property

        Private Function AsRange(celda As Object) As Range
            Dim rango = TryCast(celda, Range)
            If rango IsNot Nothing Then Return rango
            Dim a = Sheet.Range(CStr(celda)).RangeAddress
            Return New Range(Me, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber, RangeKind.Cells)
        End Function
    End Class

    Public Class Shapes
        Private ReadOnly _hoja As Worksheet

        Friend Sub New(hoja As Worksheet)
            _hoja = hoja
        End Sub

        ''' <summary>Embeds the picture file at Left, Top with the given size, all in points.</summary>
        Public Function AddPicture(Filename As String, LinkToFile As Global.Microsoft.Office.Core.MsoTriState, SaveWithDocument As Global.Microsoft.Office.Core.MsoTriState,
                                   Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            If Path.DirectorySeparatorChar <> "\"c Then Filename = Filename.Replace("\"c, Path.DirectorySeparatorChar)
            Dim imagen = _hoja.Sheet.AddPicture(Filename)
            imagen.MoveTo(Pixels(Left), Pixels(Top)).WithSize(Pixels(Width), Pixels(Height))
            Return New Shape()
        End Function

        Private Shared Function Pixels(puntos As Single) As Integer
            Return CInt(puntos * 96 / 72)
        End Function
    End Class

    ''' <summary>What AddPicture returns; the program reads nothing from it.</summary>
    Public Class Shape
    End Class

End Namespace
