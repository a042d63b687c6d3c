' Stand-in for SQL Server (not the product): SQL Server data types as the stand-in tracks them,
' and the conversions between the values the client sends, the text SQLite stores and the values sent back.
Imports System.Globalization

Public Enum TK
    Unknown
    Null
    Bin
    Str
    Bit
    Int
    BigInt
    Dec
    Flt
    [Date]
    DateTime
End Enum

''' <summary>A SQL Server type as the stand-in infers it for an expression or a column.</summary>
Public Class SqlT
    Public ReadOnly Kind As TK
    Public ReadOnly Prec As Integer
    Public ReadOnly Scale As Integer

    Public Sub New(kind As TK, Optional prec As Integer = 18, Optional scale As Integer = 0)
        ' Precision is clamped to 1..38 and scale to 0..precision, where SQL Server rejects such a
        ' declaration with an error.
        Me.Kind = kind : Me.Prec = Math.Min(38, Math.Max(1, prec)) : Me.Scale = Math.Max(0, Math.Min(scale, Me.Prec))
    End Sub

    Public Shared ReadOnly Unknown As New SqlT(TK.Unknown)
    Public Shared ReadOnly Null As New SqlT(TK.Null)
    Public Shared ReadOnly Int As New SqlT(TK.Int)
    Public Shared ReadOnly BigInt As New SqlT(TK.BigInt)
    Public Shared ReadOnly Flt As New SqlT(TK.Flt)
    Public Shared ReadOnly Bit As New SqlT(TK.Bit)
    Public Shared ReadOnly Str As New SqlT(TK.Str)
    Public Shared ReadOnly Bin As New SqlT(TK.Bin)
    Public Shared ReadOnly DateOnly As New SqlT(TK.Date)
    Public Shared ReadOnly DateTime As New SqlT(TK.DateTime)

    Public ReadOnly Property IsNumeric As Boolean
        Get
            Return Kind = TK.Bit OrElse Kind = TK.Int OrElse Kind = TK.BigInt OrElse Kind = TK.Dec OrElse Kind = TK.Flt
        End Get
    End Property

    Public ReadOnly Property IsDate As Boolean
        Get
            Return Kind = TK.Date OrElse Kind = TK.DateTime
        End Get
    End Property

    ''' <summary>Text or not known until run time: what a date or number context must convert.</summary>
    Public ReadOnly Property IsTextLike As Boolean
        Get
            Return Kind = TK.Str OrElse Kind = TK.Unknown
        End Get
    End Property

    ''' <summary>Precision and scale of a number taken as decimal.</summary>
    Public Function AsDec() As SqlT
        Select Case Kind
            Case TK.Dec : Return Me
            Case TK.BigInt : Return New SqlT(TK.Dec, 19, 0)
            Case TK.Bit : Return New SqlT(TK.Dec, 1, 0)
            Case Else : Return New SqlT(TK.Dec, 10, 0)
        End Select
    End Function

    ''' <summary>SQL Server's type precedence: the result type when two types meet (UNION, CASE, arithmetic).</summary>
    Public Shared Function Merge(a As SqlT, b As SqlT) As SqlT
        If a Is Nothing OrElse a.Kind = TK.Null Then Return If(b, Null)
        If b Is Nothing OrElse b.Kind = TK.Null Then Return a
        If a.Kind = TK.Unknown Then Return b
        If b.Kind = TK.Unknown Then Return a
        If a.Kind = TK.Dec AndAlso b.Kind = TK.Dec Then
            Dim s = Math.Max(a.Scale, b.Scale)
            ' SQL Server uses this rule for UNION, but it adds one digit of precision for
            ' addition, has other rules for multiplication and division, and lowers the scale past
            ' 38 digits, where this code only caps the precision.
            Return New SqlT(TK.Dec, Math.Max(a.Prec - a.Scale, b.Prec - b.Scale) + s, s)
        End If
        If a.Kind = TK.Dec AndAlso (b.Kind = TK.Int OrElse b.Kind = TK.BigInt OrElse b.Kind = TK.Bit) Then Return Merge(a, b.AsDec())
        If b.Kind = TK.Dec AndAlso (a.Kind = TK.Int OrElse a.Kind = TK.BigInt OrElse a.Kind = TK.Bit) Then Return Merge(a.AsDec(), b)
        Return If(a.Kind >= b.Kind, a, b)
    End Function

    ''' <summary>The type of a column from the type name SQLite keeps for it (the T-SQL name from the schema).</summary>
    Public Shared Function FromDecl(decl As String) As SqlT
        Dim d = If(decl, "").Trim().ToLowerInvariant()
        Dim args As String = ""
        Dim p = d.IndexOf("("c)
        If p >= 0 Then args = d.Substring(p + 1).TrimEnd(")"c, " "c) : d = d.Substring(0, p).Trim()
        Select Case d
            Case "int", "integer", "smallint", "tinyint" : Return Int
            Case "bigint" : Return BigInt
            Case "decimal", "numeric"
                Dim parts = args.Split(","c)
                Dim pr = 18, sc = 0
                If parts.Length > 0 AndAlso parts(0).Trim() <> "" Then Integer.TryParse(parts(0).Trim(), pr)
                If parts.Length > 1 Then Integer.TryParse(parts(1).Trim(), sc)
                Return New SqlT(TK.Dec, pr, sc)
            Case "money" : Return New SqlT(TK.Dec, 19, 4)
            Case "smallmoney" : Return New SqlT(TK.Dec, 10, 4)
            Case "float", "real", "double" : Return Flt
            Case "bit" : Return Bit
            Case "date" : Return DateOnly
            Case "datetime", "datetime2", "smalldatetime", "datetimeoffset" : Return DateTime
            Case "varbinary", "binary", "image", "blob" : Return Bin
            Case "" : Return Unknown
            ' Any other name, uniqueidentifier and time among them, becomes text, though SQL
            ' Server gives those types their own precedence.
            Case Else : Return Str
        End Select
    End Function

    Public Overrides Function ToString() As String
        Return If(Kind = TK.Dec, $"decimal({Prec},{Scale})", Kind.ToString())
    End Function
End Class

''' <summary>A value bound to a variable or parameter, with its declared type.</summary>
Public Class VarVal
    Public Value As Object
    Public T As SqlT
    ''' <summary>Sent by the client as "default" (a parameter whose value is Nothing): not supplied.</summary>
    Public Missing As Boolean
    Public Sub New(value As Object, t As SqlT)
        Me.Value = value : Me.T = t
    End Sub
End Class

''' <summary>A failure reported to the client as a SQL Server error.</summary>
Public Class SqlFail
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Public Module Conv
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public ReadOnly Es As CultureInfo = GetSpanish()

    Private Function GetSpanish() As CultureInfo
        Try
            Return CultureInfo.GetCultureInfo("es-ES")
        Catch
            Return CultureInfo.InvariantCulture
        End Try
    End Function

    Private ReadOnly IsoFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm",
        "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm", "yyyyMMdd", "yyyyMMdd HH:mm:ss",
        "yyyyMMdd HH:mm", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss"}
    ' Spanish (dmy) forms: what the program's es-ES culture makes of a date.
    Private ReadOnly EsFormats As String() = {"d/M/yyyy H:mm:ss", "d/M/yyyy H:mm:ss.FFFFFFF", "d/M/yyyy H:mm", "d/M/yyyy",
        "d-M-yyyy H:mm:ss", "d-M-yyyy H:mm", "d-M-yyyy", "d.M.yyyy H:mm:ss", "d.M.yyyy", "d/M/yyyy h:mm:ss tt", "d/M/yyyy h:mm tt",
        "d/M/yy", "d/M/yy H:mm:ss"}

    ''' <summary>Reads a date the way SQL Server does for a Spanish login (dmy), or ISO text as stored here.</summary>
    Public Function TryParseDate(text As String, ByRef d As DateTime) As Boolean
        If text Is Nothing Then Return False
        Dim s = text.Trim()
        If s.Length < 6 Then Return False
        ' ISO text is read as year-month-day here, whereas SQL Server under a dmy date format
        ' reads yyyy-MM-dd for datetime as year-day-month.
        If DateTime.TryParseExact(s, IsoFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
        If DateTime.TryParseExact(s, EsFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
        Dim t = s.Replace("a. m.", "AM").Replace("p. m.", "PM").Replace("a.m.", "AM").Replace("p.m.", "PM")
        If t <> s AndAlso DateTime.TryParseExact(t, EsFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
        Return False
    End Function

    ''' <summary>The stored form of a date: ISO text, a date at midnight for the date type.</summary>
    Public Function Iso(d As DateTime, dateOnly As Boolean) As String
        If dateOnly Then Return d.ToString("yyyy-MM-dd 00:00:00", Inv)
        ' Digits past the millisecond are dropped, while SQL Server's datetime2 keeps
        ' 100-nanosecond steps and datetime rounds to 1/300 second.
        If d.Millisecond <> 0 Then Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
        Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
    End Function

    Public Function IsNullish(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>Numeric text as a number (Long or Double); anything else unchanged.</summary>
    Public Function ToNumberOrSame(v As Object) As Object
        If TypeOf v Is String Then
            Dim s = DirectCast(v, String).Trim()
            Dim l As Long, d As Double
            If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
            If s.Length > 0 AndAlso Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
        End If
        Return v
    End Function

    ''' <summary>A .NET value as SQLite takes it for a variable of type t.</summary>
    Public Function ToSqlite(v As Object, t As SqlT) As Object
        If IsNullish(v) Then Return DBNull.Value
        Select Case True
            Case TypeOf v Is DateTime : Return Iso(DirectCast(v, DateTime), t IsNot Nothing AndAlso t.Kind = TK.Date)
            Case TypeOf v Is DateTimeOffset : Return Iso(DirectCast(v, DateTimeOffset).DateTime, False)
            ' Stored as a double, a decimal keeps only about 15 to 17 significant digits, unlike
            ' SQL Server's exact decimal of up to 38.
            Case TypeOf v Is Decimal : Return CDbl(DirectCast(v, Decimal))
            Case TypeOf v Is Single : Return CDbl(DirectCast(v, Single))
            Case TypeOf v Is Boolean : Return If(DirectCast(v, Boolean), 1L, 0L)
            Case TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte : Return Convert.ToInt64(v)
            Case TypeOf v Is Guid : Return v.ToString().ToUpperInvariant()
            Case TypeOf v Is TimeSpan : Return DirectCast(v, TimeSpan).ToString("c", Inv)
            Case Else : Return v
        End Select
    End Function

    ''' <summary>Converts a SQLite (or .NET) value to the .NET value of SQL type t; False when it can't.</summary>
    Public Function TryTo(v As Object, t As SqlT, ByRef result As Object) As Boolean
        result = Nothing
        If IsNullish(v) Then Return True
        Select Case t.Kind
            Case TK.Int, TK.BigInt
                Dim l As Long
                If Not TryLong(v, l) Then Return False
                If t.Kind = TK.Int Then
                    If l < Integer.MinValue OrElse l > Integer.MaxValue Then Return False
                    result = CInt(l)
                Else
                    result = l
                End If
                Return True
            Case TK.Bit
                If TypeOf v Is Boolean Then result = v : Return True
                Dim s = Convert.ToString(v, Inv).Trim()
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then result = True : Return True
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then result = False : Return True
                Dim d As Double
                If Double.TryParse(s, NumberStyles.Float, Inv, d) Then result = (d <> 0) : Return True
                Return False
            Case TK.Dec
                Dim m As Decimal
                If TypeOf v Is Decimal Then
                    m = DirectCast(v, Decimal)
                ElseIf TypeOf v Is Double Then
                    Dim dd = DirectCast(v, Double)
                    If Double.IsNaN(dd) OrElse Double.IsInfinity(dd) OrElse Math.Abs(dd) > 7.9E+28 Then Return False
                    m = CDec(dd)
                ElseIf TypeOf v Is Long OrElse TypeOf v Is Integer Then
                    m = Convert.ToDecimal(v)
                ElseIf TypeOf v Is Boolean Then
                    m = If(DirectCast(v, Boolean), 1D, 0D)
                ElseIf Not Decimal.TryParse(Convert.ToString(v, Inv).Trim(), NumberStyles.Float, Inv, m) Then
                    Return False
                End If
                ' Only the scale is applied: integer digits beyond the precision are kept, where
                ' SQL Server raises an arithmetic overflow error.
                result = Math.Round(m, t.Scale, MidpointRounding.AwayFromZero)
                Return True
            Case TK.Flt
                If TypeOf v Is Double Then result = v : Return True
                If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal Then result = Convert.ToDouble(v) : Return True
                Dim d As Double
                If Double.TryParse(Convert.ToString(v, Inv).Trim(), NumberStyles.Float, Inv, d) Then result = d : Return True
                Return False
            Case TK.Date, TK.DateTime
                Dim d As DateTime
                If TypeOf v Is DateTime Then
                    d = DirectCast(v, DateTime)
                ElseIf Not (TypeOf v Is String AndAlso TryParseDate(DirectCast(v, String), d)) Then
                    Return False
                End If
                result = If(t.Kind = TK.Date, d.Date, d)
                Return True
            Case TK.Str
                result = ToText(v)
                Return True
            Case TK.Bin
                If TypeOf v Is Byte() Then result = v : Return True
                Return False
            Case Else
                result = v
                Return True
        End Select
    End Function

    Public Function TryLong(v As Object, ByRef l As Long) As Boolean
        Select Case True
            Case TypeOf v Is Long : l = DirectCast(v, Long) : Return True
            Case TypeOf v Is Integer : l = DirectCast(v, Integer) : Return True
            Case TypeOf v Is Boolean : l = If(DirectCast(v, Boolean), 1, 0) : Return True
            Case TypeOf v Is Double
                Dim d = Math.Truncate(DirectCast(v, Double))
                If d < Long.MinValue OrElse d > Long.MaxValue Then Return False
                l = CLng(d) : Return True
            Case TypeOf v Is Decimal : l = CLng(Math.Truncate(DirectCast(v, Decimal))) : Return True
            Case TypeOf v Is String
                Dim s = DirectCast(v, String).Trim()
                If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return True
                Return False
        End Select
        Return False
    End Function

    ''' <summary>Plain text of a value (invariant culture).</summary>
    Public Function ToText(v As Object) As String
        If IsNullish(v) Then Return Nothing
        Select Case True
            Case TypeOf v Is String : Return DirectCast(v, String)
            ' This gives round-trip text, while SQL Server's default float-to-text conversion
            ' keeps at most six significant digits.
            Case TypeOf v Is Double : Return DirectCast(v, Double).ToString("R", Inv)
            ' SQL Server's default datetime-to-text style is "mon dd yyyy hh:miAM", not ISO text.
            Case TypeOf v Is DateTime : Return Iso(DirectCast(v, DateTime), False)
            ' SQL Server's plain cast of binary to text gives the bytes as characters, and this 0x
            ' hex form matches only its style 1.
            Case TypeOf v Is Byte() : Return "0x" & Convert.ToHexString(DirectCast(v, Byte()))
            Case TypeOf v Is Boolean : Return If(DirectCast(v, Boolean), "1", "0")
            Case Else : Return Convert.ToString(v, Inv)
        End Select
    End Function
End Module
