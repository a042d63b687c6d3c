' Stand-in for Excel automation: a block of cells on a sheet, with the font and fill of its cells,
' backed by ClosedXML. See Excel.vb.
Imports System.Globalization
Imports ClosedXML.Excel

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>What one index picks in a range: a cell (row by row), a row or a column.</summary>
    Friend Enum RangeKind
        Cells
        Rows
        Columns
    End Enum

    ''' <summary>Rows R1 to R2 and columns C1 to C2 of a sheet, counted from 1.</summary>
    Public Class Range
        Implements IEnumerable

        Friend ReadOnly Hoja As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer
        Friend ReadOnly Kind As RangeKind

        ' Excel's horizontal alignments 1 to 8: general, left, center, right, fill, justify,
        ' center across selection, distributed.
        Private Shared ReadOnly Alineaciones As XLAlignmentHorizontalValues() = {
            XLAlignmentHorizontalValues.General, XLAlignmentHorizontalValues.Left, XLAlignmentHorizontalValues.Center,
            XLAlignmentHorizontalValues.Right, XLAlignmentHorizontalValues.Fill, XLAlignmentHorizontalValues.Justify,
            XLAlignmentHorizontalValues.CenterContinuous, XLAlignmentHorizontalValues.Distributed}

        ' Text that Excel takes for a date: ISO, or day first as the Spanish Excel reads it.
        Private Shared ReadOnly FormatosFecha As String() = {"yyyy-MM-dd", "yyyy-MM-dd H:mm:ss", "d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss"}

        Friend Sub New(hoja As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, kind As RangeKind)
            Me.Hoja = hoja
            Me.R1 = r1
            Me.C1 = c1
            Me.R2 = r2
            Me.C2 = c2
            Me.Kind = kind
        End Sub

        Private ReadOnly Property Sheet As IXLWorksheet
            Get
                Return Hoja.Sheet
            End Get
        End Property

        ''' <summary>
        ''' Item(row, column) is the cell counted from the range's first cell. With one index it is
        ''' the n-th row of Rows, the n-th column of Columns, or else the n-th cell row by row.
        ''' Setting it sets the value of that cell.
        ''' </summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return Pick(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                Pick(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Private Function Pick(RowIndex As Object, ColumnIndex As Object) As Range
            Dim i As Integer = CInt(RowIndex) - 1
            If ColumnIndex IsNot Nothing AndAlso TypeOf ColumnIndex IsNot System.Reflection.Missing Then
                Dim c As Integer = C1 + CInt(ColumnIndex) - 1
                Return New Range(Hoja, R1 + i, c, R1 + i, c, RangeKind.Cells)
            End If
            Select Case Kind
                Case RangeKind.Rows
                    Return New Range(Hoja, R1 + i, C1, R1 + i, C2, RangeKind.Cells)
                Case RangeKind.Columns
                    Return New Range(Hoja, R1, C1 + i, R2, C1 + i, RangeKind.Cells)
                Case Else
                    Dim ancho As Integer = C2 - C1 + 1
                    Return New Range(Hoja, R1 + i \ ancho, C1 + i Mod ancho, R1 + i \ ancho, C1 + i Mod ancho, RangeKind.Cells)
            End Select
        End Function

        ''' <summary>The value of a cell (Nothing when empty, Double, String, Boolean or Date), or a 2-D array, from 1, for a block.</summary>
        Public Property Value As Object
            Get
                Return Read(False)
            End Get
            Set(value As Object)
                Write(value)
            End Set
        End Property

        ''' <summary>As Value, but a date reads as its serial number.</summary>
        Public Property Value2 As Object
            Get
                Return Read(True)
            End Get
            Set(value As Object)
                Write(value)
            End Set
        End Property

        Private Function Read(serial As Boolean) As Object
            If R1 = R2 AndAlso C1 = C2 Then Return FromCell(Sheet.Cell(R1, C1).Value, serial)
            Dim valores = Array.CreateInstance(GetType(Object), {R2 - R1 + 1, C2 - C1 + 1}, {1, 1})
            For r = R1 To R2
                For c = C1 To C2
                    valores.SetValue(FromCell(Sheet.Cell(r, c).Value, serial), r - R1 + 1, c - C1 + 1)
                Next
            Next
            Return valores
        End Function

        Private Shared Function FromCell(v As XLCellValue, serial As Boolean) As Object
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return v.GetBoolean()
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Text : Return v.GetText()
                Case XLDataType.DateTime : Return If(serial, CObj(v.GetDateTime().ToOADate()), v.GetDateTime())
                Case XLDataType.TimeSpan : Return v.GetTimeSpan().TotalDays
                Case Else : Return v.ToString(CultureInfo.CurrentCulture)
            End Select
        End Function

        ''' <summary>
        ''' One value goes to every cell; a 2-D array goes cell by cell from the first one. Text is
        ''' read as Excel reads what is typed (a number or a date becomes one); Nothing, DBNull and
        ''' "" empty the cell.
        ''' </summary>
        Private Sub Write(valor As Object)
            Dim tabla = TryCast(valor, Array)
            If tabla IsNot Nothing AndAlso tabla.Rank <> 2 Then tabla = Nothing
            For r = R1 To R2
                For c = C1 To C2
                    Dim v As Object = valor
                    If tabla IsNot Nothing Then
                        Dim i As Integer = r - R1 + tabla.GetLowerBound(0), j As Integer = c - C1 + tabla.GetLowerBound(1)
                        If i > tabla.GetUpperBound(0) OrElse j > tabla.GetUpperBound(1) Then Continue For
                        v = tabla.GetValue(i, j)
                    End If
                    Sheet.Cell(r, c).Value = ToCell(v)
                Next
            Next
        End Sub

        Private Shared Function ToCell(v As Object) As XLCellValue
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Blank.Value
            Dim texto = TryCast(v, String)
            If texto Is Nothing Then Return XLCellValue.FromObject(v, CultureInfo.CurrentCulture)
            Dim numero As Double, fecha As Date
            If texto = "" Then Return Blank.Value
            If Double.TryParse(texto, NumberStyles.Float, CultureInfo.CurrentCulture, numero) Then Return numero
            If Date.TryParseExact(texto, FormatosFecha, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, fecha) Then Return fecha
            Return texto
        End Function

        ''' <summary>The same block moved by rows and columns.</summary>
        Public ReadOnly Property Offset(Optional RowOffset As Object = Nothing, Optional ColumnOffset As Object = Nothing) As Range
            Get
                Dim dr As Integer = If(RowOffset Is Nothing, 0, CInt(RowOffset)), dc As Integer = If(ColumnOffset Is Nothing, 0, CInt(ColumnOffset))
                Return New Range(Hoja, R1 + dr, C1 + dc, R2 + dr, C2 + dc, Kind)
            End Get
        End Property

        ''' <summary>Distance in points from the sheet's left edge (a column of width w is w * 7 + 5 pixels).</summary>
        Public ReadOnly Property Left As Double
            Get
                Dim puntos As Double = 0
                For c = 1 To C1 - 1
                    Dim ancho As Double = Sheet.Column(c).Width
                    If ancho > 0 Then puntos += Math.Truncate(ancho * 7 + 5) * 0.75
                Next
                Return puntos
            End Get
        End Property

        ''' <summary>Distance in points from the sheet's top edge.</summary>
        Public ReadOnly Property Top As Double
            Get
                Dim puntos As Double = 0
                For r = 1 To R1 - 1
                    puntos += Sheet.Row(r).Height
                Next
                Return puntos
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        ''' <summary>Excel's alignment number, 1 to 8 (3 centres).</summary>
        Public Property HorizontalAlignment As Object
            Get
                Return Array.IndexOf(Alineaciones, Style.Alignment.Horizontal) + 1
            End Get
            Set(value As Object)
                Style.Alignment.Horizontal = Alineaciones(CInt(value) - 1)
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return Style.Alignment.WrapText
            End Get
            Set(value As Object)
                Style.Alignment.WrapText = CBool(value)
            End Set
        End Property

        ''' <summary>An Excel format code such as "dd-mm-yyyy".</summary>
        Public Property NumberFormat As Object
            Get
                Return Style.NumberFormat.Format
            End Get
            Set(value As Object)
                Style.NumberFormat.Format = CStr(value)
            End Set
        End Property

        ''' <summary>Fits the widths of the columns (or the heights of the rows of Rows) to their contents.</summary>
        Public Sub AutoFit()
            If Kind = RangeKind.Rows Then
                Dim ultima = Sheet.LastRowUsed(XLCellsUsedOptions.Contents Or XLCellsUsedOptions.NormalFormats)
                If ultima IsNot Nothing Then Sheet.Rows(R1, Math.Min(R2, ultima.RowNumber())).AdjustToContents()
            Else
                Dim ultima = Sheet.LastColumnUsed(XLCellsUsedOptions.Contents Or XLCellsUsedOptions.NormalFormats)
                If ultima IsNot Nothing Then Sheet.Columns(C1, Math.Min(C2, ultima.ColumnNumber())).AdjustToContents()
            End If
        End Sub

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Hoja, R1, C1, R2, C2, RangeKind.Rows)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Hoja, R1, C1, R2, C2, RangeKind.Cells)
            End Get
        End Property

        ''' <summary>How many rows, columns or cells, by what the range holds.</summary>
        Public ReadOnly Property Count As Integer
            Get
                Select Case Kind
                    Case RangeKind.Rows : Return R2 - R1 + 1
                    Case RangeKind.Columns : Return C2 - C1 + 1
                    Case Else : Return CInt(CLng(R2 - R1 + 1) * (C2 - C1 + 1))
                End Select
            End Get
        End Property

        ''' <summary>The number of the first row.</summary>
        Public ReadOnly Property Row As Integer
            Get
                Return R1
            End Get
        End Property

        Public Iterator Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            For i = 1 To Count
                Yield Pick(i, Nothing)
            Next
        End Function

        ''' <summary>The style of the cells, or of whole rows or columns when the block spans them.</summary>
        Friend ReadOnly Property Style As IXLStyle
            Get
                Dim filas As Boolean = C1 = 1 AndAlso C2 = XLHelper.MaxColumnNumber
                Dim columnas As Boolean = R1 = 1 AndAlso R2 = XLHelper.MaxRowNumber
                If filas AndAlso columnas Then Return Sheet.Style
                If filas Then Return Sheet.Rows(R1, R2).Style
                If columnas Then Return Sheet.Columns(C1, C2).Style
                Return Sheet.Range(R1, C1, R2, C2).Style
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly _rango As Range

        Friend Sub New(rango As Range)
            _rango = rango
        End Sub

        Public Property Bold As Object
            Get
                Return _rango.Style.Font.Bold
            End Get
            Set(value As Object)
                _rango.Style.Font.Bold = CBool(value)
            End Set
        End Property

        ''' <summary>In points.</summary>
        Public Property Size As Object
            Get
                Return _rango.Style.Font.FontSize
            End Get
            Set(value As Object)
                _rango.Style.Font.FontSize = CDbl(value)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly _rango As Range

        Friend Sub New(rango As Range)
            _rango = rango
        End Sub

        ''' <summary>A solid fill: a System.Drawing.Color, or Excel's number red + green * 256 + blue * 65536.</summary>
        Public WriteOnly Property Color As Object
            Set(value As Object)
                Dim rgb As XLColor
                If TypeOf value Is System.Drawing.Color Then
                    Dim c = DirectCast(value, System.Drawing.Color)
                    rgb = XLColor.FromArgb(c.R, c.G, c.B)
                Else
                    Dim n As Long = CLng(value)
                    rgb = XLColor.FromArgb(CInt(n And &HFF), CInt((n >> 8) And &HFF), CInt((n >> 16) And &HFF))
                End If
                _rango.Style.Fill.PatternType = XLFillPatternValues.Solid
                _rango.Style.Fill.BackgroundColor = rgb
            End Set
        End Property
    End Class

End Namespace
