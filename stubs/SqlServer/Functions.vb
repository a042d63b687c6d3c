' Stand-in for SQL Server (not the product): the T-SQL built-in functions that SQLite lacks, as .NET
' functions registered on each SQLite connection (FORMAT, YEAR, DATEPART, DATEADD, ...), the conversions
' the translator inserts (Spanish date text, numeric text), and the case-insensitive text collation.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Module SvFunctions

    Private Sub Fn(conn As SqliteConnection, name As String, f As Func(Of Object(), Object), Optional deterministic As Boolean = True)
        conn.CreateFunction(Of Object)(name, f, deterministic)
    End Sub

    Private Function Arg(a As Object(), i As Integer) As Object
        If i >= a.Length OrElse IsNullish(a(i)) Then Return Nothing
        Return a(i)
    End Function

    Private Function S(a As Object(), i As Integer) As String
        Return ToText(Arg(a, i))
    End Function

    Private Function Fail(number As Integer, text As String) As Exception
        ' The number travels in the message; Session maps it back to a SQL Server error.
        Return New Exception(number.ToString(Inv) & "|" & text)
    End Function

    ''' <summary>A value as a date: ISO text or Spanish text; Nothing when it is not one.</summary>
    Public Function AsDate(v As Object, ByRef d As DateTime) As Boolean
        If IsNullish(v) Then Return False
        If TypeOf v Is DateTime Then d = DirectCast(v, DateTime) : Return True
        If TypeOf v Is String Then Return TryParseDate(DirectCast(v, String), d)
        Return False
    End Function

    Private Function NeedDate(v As Object) As DateTime
        Dim d As DateTime
        If AsDate(v, d) Then Return d
        If TypeOf v Is String AndAlso DirectCast(v, String).Trim() = "" Then Return New DateTime(1900, 1, 1)
        If TypeOf v Is Long Then Return New DateTime(1900, 1, 1).AddDays(DirectCast(v, Long))
        Throw Fail(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    Private Function ToDouble(v As Object) As Double
        Dim n = ToNumberOrSame(v)
        If TypeOf n Is Long Then Return DirectCast(n, Long)
        If TypeOf n Is Double Then Return DirectCast(n, Double)
        Throw Fail(8114, $"Error converting data type nvarchar to numeric ('{ToText(v)}').")
    End Function

    Private Function Part(p As String) As String
        Select Case p.Trim().Trim("'"c).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
            ' This stub accepts only the parts listed above, so microsecond (mcs), nanosecond
            ' (ns), iso_week and tzoffset raise error 155 here, while SQL Server accepts them for
            ' DATEPART and DATEADD.
            Case Else : Throw Fail(155, $"'{p}' is not a recognized datepart option.")
        End Select
    End Function

    Private Function DatePartOf(p As String, d As DateTime) As Long
        Select Case Part(p)
            Case "year" : Return d.Year
            Case "quarter" : Return (d.Month - 1) \ 3 + 1
            Case "month" : Return d.Month
            Case "dayofyear" : Return d.DayOfYear
            Case "day" : Return d.Day
            ' Weeks here always start on Sunday, whatever the first day of the week is, whereas
            ' SQL Server numbers the weeks by the DATEFIRST setting; with DATEFIRST 1, as weekday
            ' below assumes, a Sunday stays in the week here but would start a new week there.
            Case "week" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            Case "weekday" : Return (CInt(d.DayOfWeek) + 6) Mod 7 + 1   ' DATEFIRST 1, as for a Spanish login
            Case "hour" : Return d.Hour
            Case "minute" : Return d.Minute
            Case "second" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    ''' <summary>Text of a value the way SQL Server converts it to varchar (kind: source type; style: CONVERT style).</summary>
    Public Function SqlText(v As Object, kind As String, style As Long) As String
        If IsNullish(v) Then Return Nothing
        Select Case kind
            Case "dec"
                Dim n = ToNumberOrSame(v)
                If TypeOf n Is String Then Return DirectCast(n, String)
                Return Math.Round(Convert.ToDecimal(n, Inv), CInt(style), MidpointRounding.AwayFromZero).ToString("F" & style.ToString(Inv), Inv)
            Case "flt"
                Dim n = ToNumberOrSame(v)
                If TypeOf n Is String Then Return DirectCast(n, String)
                Return Convert.ToDouble(n, Inv).ToString("G15", Inv)
            Case "date", "datetime"
                Dim d As DateTime
                If Not AsDate(v, d) Then Return ToText(v)
                Select Case style
                    Case 1 : Return d.ToString("MM/dd/yy", Inv)
                    Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
                    Case 3 : Return d.ToString("dd/MM/yy", Inv)
                    Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
                    Case 4 : Return d.ToString("dd.MM.yy", Inv)
                    Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
                    Case 5 : Return d.ToString("dd-MM-yy", Inv)
                    Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
                    Case 8, 108 : Return d.ToString("HH:mm:ss", Inv)
                    Case 12 : Return d.ToString("yyMMdd", Inv)
                    Case 112 : Return d.ToString("yyyyMMdd", Inv)
                    Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
                    Case 20, 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                    Case 21, 121, 25 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                    Case 126 : Return d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv)
                    Case Else
                        If kind = "date" Then Return d.ToString("yyyy-MM-dd", Inv)
                        Dim h = d.ToString("MMM", Inv) & " " & d.Day.ToString(Inv).PadLeft(2) & " " & d.ToString("yyyy", Inv) & " " &
                                d.ToString("%h", Inv).PadLeft(2) & ":" & d.ToString("mm", Inv) & d.ToString("tt", Inv)
                        Return h
                End Select
            Case Else
                Return ToText(v)
        End Select
    End Function

    Private Function FormatValue(v As Object, fmt As String, culture As String) As Object
        If IsNullish(v) OrElse fmt Is Nothing Then Return Nothing
        Dim ci As CultureInfo = Es
        If culture IsNot Nothing Then
            Try
                ci = CultureInfo.GetCultureInfo(culture)
            Catch
                Return Nothing
            End Try
        End If
        Try
            If TypeOf v Is Long Then Return DirectCast(v, Long).ToString(fmt, ci)
            If TypeOf v Is Double Then
                Dim dd = DirectCast(v, Double)
                If Math.Abs(dd) < 7.9E+28 Then Return CDec(dd).ToString(fmt, ci)
                Return dd.ToString(fmt, ci)
            End If
            Dim d As DateTime
            If AsDate(v, d) Then Return d.ToString(fmt, ci)
            Dim n = ToNumberOrSame(v)
            If TypeOf n Is Long Then Return DirectCast(n, Long).ToString(fmt, ci)
            If TypeOf n Is Double Then Return CDec(DirectCast(n, Double)).ToString(fmt, ci)
        Catch ex As FormatException
            Return Nothing
        End Try
        Return Nothing
    End Function

    Private Function TryCastTo(v As Object, kind As String) As Object
        If IsNullish(v) Then Return Nothing
        Select Case kind
            Case "int"
                Dim l As Long
                If TypeOf v Is String Then
                    If Long.TryParse(DirectCast(v, String).Trim(), NumberStyles.AllowLeadingSign, Inv, l) Then Return l
                    Return Nothing
                End If
                If TryLong(v, l) Then Return l
                Return Nothing
            Case "dec", "flt"
                Dim n = ToNumberOrSame(v)
                If TypeOf n Is String Then Return Nothing
                Return Convert.ToDouble(n, Inv)
            Case "date", "datetime"
                Dim d As DateTime
                If AsDate(v, d) Then Return Iso(d, kind = "date")
                Return Nothing
            Case Else
                Return ToText(v)
        End Select
    End Function

    ''' <summary>Converts a value going into a column (INSERT/UPDATE) of a numeric type, as SQL Server would.</summary>
    Private Function ConvTarget(v As Object, kind As String, scale As Long) As Object
        If IsNullish(v) Then Return Nothing
        If TypeOf v Is String Then
            Dim s = DirectCast(v, String).Trim()
            If s = "" AndAlso kind <> "dec" Then Return 0L
            If kind = "bit" Then
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
            End If
            Dim n = ToNumberOrSame(s)
            If TypeOf n Is String Then
                If kind = "int" OrElse kind = "bit" Then Throw Fail(245, $"Conversion failed when converting the nvarchar value '{s}' to data type int.")
                Throw Fail(8114, "Error converting data type nvarchar to numeric.")
            End If
            v = n
        End If
        Select Case kind
            Case "int"
                If TypeOf v Is Double Then Return CLng(Math.Truncate(DirectCast(v, Double)))
                ' The value is returned as a 64-bit Long without a range check, so text such as
                ' '3000000000' is stored as is, while SQL Server's int is 32-bit and raises an
                ' arithmetic overflow error for it.
                Return v
            Case "bit"
                Return If(Convert.ToDouble(v, Inv) <> 0, 1L, 0L)
            Case "dec"
                If TypeOf v Is Double Then Return Math.Round(DirectCast(v, Double), CInt(scale), MidpointRounding.AwayFromZero)
                Return v
            Case Else
                Return v
        End Select
    End Function

    ''' <summary>T-SQL "+" when the operand types are only known at run time: numbers add, text concatenates.</summary>
    Private Function Plus(a As Object, b As Object) As Object
        If IsNullish(a) OrElse IsNullish(b) Then Return Nothing
        Dim aNum = TypeOf a Is Long OrElse TypeOf a Is Double
        Dim bNum = TypeOf b Is Long OrElse TypeOf b Is Double
        If Not aNum AndAlso Not bNum Then Return ToText(a) & ToText(b)
        Dim x = If(aNum, a, ToNumberOrSame(a))
        Dim y = If(bNum, b, ToNumberOrSame(b))
        If TypeOf x Is String OrElse TypeOf y Is String Then
            Dim bad = If(TypeOf x Is String, x, y)
            Throw Fail(245, $"Conversion failed when converting the varchar value '{bad}' to data type int.")
        End If
        If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return DirectCast(x, Long) + DirectCast(y, Long)
        Return Convert.ToDouble(x, Inv) + Convert.ToDouble(y, Inv)
    End Function

    Private Function DateAdd(p As String, n As Object, v As Object) As Object
        If IsNullish(n) OrElse IsNullish(v) Then Return Nothing
        Dim d = NeedDate(v)
        Dim k = CInt(Math.Truncate(ToDouble(n)))
        Select Case Part(p)
            Case "year" : d = d.AddYears(k)
            Case "quarter" : d = d.AddMonths(3 * k)
            Case "month" : d = d.AddMonths(k)
            Case "day", "dayofyear", "weekday" : d = d.AddDays(k)
            Case "week" : d = d.AddDays(7 * k)
            Case "hour" : d = d.AddHours(k)
            Case "minute" : d = d.AddMinutes(k)
            Case "second" : d = d.AddSeconds(k)
            Case Else : d = d.AddMilliseconds(k)
        End Select
        Return Iso(d, False)
    End Function

    Private Function DateDiff(p As String, a As Object, b As Object) As Object
        If IsNullish(a) OrElse IsNullish(b) Then Return Nothing
        Dim x = NeedDate(a), y = NeedDate(b)
        Select Case Part(p)
            Case "year" : Return CLng(y.Year - x.Year)
            Case "quarter" : Return CLng((y.Year - x.Year) * 4 + ((y.Month - 1) \ 3 - (x.Month - 1) \ 3))
            Case "month" : Return CLng((y.Year - x.Year) * 12 + y.Month - x.Month)
            Case "day", "dayofyear", "weekday" : Return CLng((y.Date - x.Date).TotalDays)
            Case "week" : Return CLng(Math.Floor((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7))
            Case "hour" : Return CLng((New DateTime(y.Year, y.Month, y.Day, y.Hour, 0, 0) - New DateTime(x.Year, x.Month, x.Day, x.Hour, 0, 0)).TotalHours)
            ' Elapsed whole minutes are floored, so 10:00:59 to 10:01:00 gives 0 here, whereas SQL
            ' Server's DATEDIFF counts minute boundaries crossed and gives 1; seconds below are
            ' treated in the same way.
            Case "minute" : Return CLng(Math.Floor((y - x).TotalMinutes))
            Case "second" : Return CLng(Math.Floor((y - x).TotalSeconds))
            Case Else : Return CLng((y - x).TotalMilliseconds)
        End Select
    End Function

    ''' <summary>Case-insensitive comparison, trailing blanks ignored, as a *_CI_AS collation compares text.</summary>
    Public Function CiCompare(a As String, b As String) As Integer
        Return String.Compare(If(a, "").TrimEnd(" "c), If(b, "").TrimEnd(" "c), Es, CompareOptions.IgnoreCase)
    End Function

    Private ReadOnly LikeCache As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Regex)

    ''' <summary>T-SQL LIKE: % _ [set] [^set], case-insensitive for all letters (SQLite's LIKE only folds ASCII).</summary>
    Private Function LikeMatch(pattern As Object, value As Object, escape As Object) As Object
        If IsNullish(pattern) OrElse IsNullish(value) Then Return Nothing
        Dim p = ToText(pattern), esc = If(IsNullish(escape), "", ToText(escape))
        Dim rx = LikeCache.GetOrAdd(p & ChrW(0) & esc, Function(k) LikeRegex(p, esc))
        Return If(rx.IsMatch(ToText(value)), 1L, 0L)
    End Function

    Private Function LikeRegex(p As String, esc As String) As Regex
        Dim sb As New System.Text.StringBuilder("^")
        Dim i = 0
        While i < p.Length
            Dim c = p(i)
            If esc.Length > 0 AndAlso c = esc(0) AndAlso i + 1 < p.Length Then
                sb.Append(Regex.Escape(p(i + 1).ToString())) : i += 2 : Continue While
            End If
            Select Case c
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append("."c)
                Case "["c
                    Dim j = p.IndexOf("]"c, i + 1)
                    If j < 0 Then
                        sb.Append("\[")
                    Else
                        Dim inner = p.Substring(i + 1, j - i - 1)
                        Dim neg = inner.StartsWith("^")
                        If neg Then inner = inner.Substring(1)
                        sb.Append("["c).Append(If(neg, "^", "")).Append(inner.Replace("\", "\\").Replace("[", "\[")).Append("]"c)
                        i = j
                    End If
                Case Else : sb.Append(Regex.Escape(c.ToString()))
            End Select
            i += 1
        End While
        sb.Append(" *$")
        Return New Regex(sb.ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
    End Function

    Public Sub Register(conn As SqliteConnection)
        conn.CreateCollation("NOCASE", New Comparison(Of String)(AddressOf CiCompare))
        conn.CreateFunction(Of Object, Object, Object)("like", Function(p, v) LikeMatch(p, v, Nothing), True)
        conn.CreateFunction(Of Object, Object, Object, Object)("like", Function(p, v, e) LikeMatch(p, v, e), True)
        Fn(conn, "sv_date", Function(a)
                                Dim v = Arg(a, 0)
                                If v Is Nothing Then Return Nothing
                                Dim d = NeedDate(v)
                                Return Iso(d, S(a, 1) = "date")
                            End Function)
        ' numeric text as a number; empty text is 0, as SQL Server converts '' to int
        Fn(conn, "sv_num", Function(a) If(TypeOf Arg(a, 0) Is String AndAlso DirectCast(a(0), String).Trim() = "", CObj(0L), ToNumberOrSame(Arg(a, 0))))
        Fn(conn, "sv_plus", Function(a) Plus(Arg(a, 0), Arg(a, 1)))
        Fn(conn, "sv_conv", Function(a) ConvTarget(Arg(a, 0), S(a, 1), If(a.Length > 2 AndAlso Not IsNullish(a(2)), Convert.ToInt64(a(2)), 0L)))
        Fn(conn, "sv_tostr", Function(a) SqlText(Arg(a, 0), S(a, 1), If(a.Length > 2 AndAlso Not IsNullish(a(2)), Convert.ToInt64(a(2)), -1L)))
        Fn(conn, "sv_trycast", Function(a) TryCastTo(Arg(a, 0), S(a, 1)))
        Fn(conn, "sv_format", Function(a) FormatValue(Arg(a, 0), S(a, 1), S(a, 2)))
        Fn(conn, "sv_concat", Function(a)
                                  Dim sb As New System.Text.StringBuilder()
                                  For Each v In a
                                      If Not IsNullish(v) Then sb.Append(ToText(v))
                                  Next
                                  Return sb.ToString()
                              End Function)
        Fn(conn, "sv_year", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(CLng(NeedDate(a(0)).Year))))
        Fn(conn, "sv_month", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(CLng(NeedDate(a(0)).Month))))
        Fn(conn, "sv_day", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(CLng(NeedDate(a(0)).Day))))
        Fn(conn, "sv_datepart", Function(a) If(Arg(a, 1) Is Nothing, Nothing, CObj(DatePartOf(S(a, 0), NeedDate(a(1))))))
        Fn(conn, "sv_datename", Function(a)
                                    If Arg(a, 1) Is Nothing Then Return Nothing
                                    Dim d = NeedDate(a(1))
                                    Select Case Part(S(a, 0))
                                        Case "month" : Return d.ToString("MMMM", Es)
                                        Case "weekday" : Return d.ToString("dddd", Es)
                                        Case Else : Return DatePartOf(S(a, 0), d).ToString(Inv)
                                    End Select
                                End Function)
        Fn(conn, "sv_dateadd", Function(a) DateAdd(S(a, 0), Arg(a, 1), Arg(a, 2)))
        Fn(conn, "sv_datediff", Function(a) DateDiff(S(a, 0), Arg(a, 1), Arg(a, 2)))
        Fn(conn, "sv_getdate", Function(a) Iso(DateTime.Now, False), False)
        Fn(conn, "sv_getutcdate", Function(a) Iso(DateTime.UtcNow, False), False)
        Fn(conn, "sv_eomonth", Function(a)
                                   If Arg(a, 0) Is Nothing Then Return Nothing
                                   Dim d = NeedDate(a(0))
                                   If a.Length > 1 AndAlso Not IsNullish(a(1)) Then d = d.AddMonths(CInt(ToDouble(a(1))))
                                   Return Iso(New DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month)), True)
                               End Function)
        Fn(conn, "sv_isdate", Function(a)
                                  Dim d As DateTime
                                  Return If(AsDate(Arg(a, 0), d), 1L, 0L)
                              End Function)
        Fn(conn, "sv_isnumeric", Function(a)
                                     Dim v = Arg(a, 0)
                                     If v Is Nothing Then Return 0L
                                     Return If(TypeOf ToNumberOrSame(v) Is String, 0L, 1L)
                                 End Function)
        Fn(conn, "sv_len", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(CLng(S(a, 0).TrimEnd(" "c).Length))))
        Fn(conn, "sv_left", Function(a)
                                Dim t = S(a, 0)
                                If t Is Nothing OrElse Arg(a, 1) Is Nothing Then Return Nothing
                                Dim n = Math.Max(0, CInt(ToDouble(a(1))))
                                Return If(n >= t.Length, t, t.Substring(0, n))
                            End Function)
        Fn(conn, "sv_right", Function(a)
                                 Dim t = S(a, 0)
                                 If t Is Nothing OrElse Arg(a, 1) Is Nothing Then Return Nothing
                                 Dim n = Math.Max(0, CInt(ToDouble(a(1))))
                                 Return If(n >= t.Length, t, t.Substring(t.Length - n))
                             End Function)
        Fn(conn, "sv_charindex", Function(a)
                                     Dim f = S(a, 0), t = S(a, 1)
                                     If f Is Nothing OrElse t Is Nothing Then Return Nothing
                                     Dim start = If(a.Length > 2 AndAlso Not IsNullish(a(2)), Math.Max(1, CInt(ToDouble(a(2)))), 1)
                                     If start > t.Length Then Return 0L
                                     ' The search always ignores case, whatever collation is in
                                     ' use, while SQL Server's CHARINDEX compares by the collation
                                     ' of its input and is case-sensitive under a *_CS_*
                                     ' collation.
                                     Return CLng(t.IndexOf(f, start - 1, StringComparison.OrdinalIgnoreCase) + 1)
                                 End Function)
        Fn(conn, "sv_replicate", Function(a)
                                     Dim t = S(a, 0)
                                     If t Is Nothing OrElse Arg(a, 1) Is Nothing Then Return Nothing
                                     Return String.Concat(Enumerable.Repeat(t, Math.Max(0, CInt(ToDouble(a(1))))))
                                 End Function)
        Fn(conn, "sv_reverse", Function(a)
                                   Dim t = S(a, 0)
                                   If t Is Nothing Then Return Nothing
                                   Dim c = t.ToCharArray() : Array.Reverse(c) : Return New String(c)
                               End Function)
        Fn(conn, "sv_ceiling", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(Math.Ceiling(ToDouble(a(0))))))
        Fn(conn, "sv_floor", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(Math.Floor(ToDouble(a(0))))))
        Fn(conn, "sv_power", Function(a) If(Arg(a, 0) Is Nothing OrElse Arg(a, 1) Is Nothing, Nothing, CObj(Math.Pow(ToDouble(a(0)), ToDouble(a(1))))))
        Fn(conn, "sv_sqrt", Function(a) If(Arg(a, 0) Is Nothing, Nothing, CObj(Math.Sqrt(ToDouble(a(0))))))
        Fn(conn, "sv_round", Function(a)
                                 If Arg(a, 0) Is Nothing OrElse Arg(a, 1) Is Nothing Then Return Nothing
                                 Dim x = ToDouble(a(0)), n = CInt(ToDouble(a(1)))
                                 Dim f = Math.Pow(10, n)
                                 If a.Length > 2 AndAlso Not IsNullish(a(2)) AndAlso ToDouble(a(2)) <> 0 Then Return Math.Truncate(x * f) / f
                                 Return Math.Round(x * f, MidpointRounding.AwayFromZero) / f
                             End Function)
        Fn(conn, "sv_newid", Function(a) Guid.NewGuid().ToString().ToUpperInvariant(), False)
        Fn(conn, "sv_str", Function(a)
                               If Arg(a, 0) Is Nothing Then Return Nothing
                               Dim len = If(Arg(a, 1) Is Nothing, 10, CInt(ToDouble(a(1))))
                               Dim dec = If(Arg(a, 2) Is Nothing, 0, CInt(ToDouble(a(2))))
                               Dim t = Math.Round(ToDouble(a(0)), dec, MidpointRounding.AwayFromZero).ToString("F" & dec.ToString(Inv), Inv)
                               Return If(t.Length > len, New String("*"c, len), t.PadLeft(len))
                           End Function)
        Fn(conn, "sv_divisor", Function(a)
                                   Dim v = Arg(a, 0)
                                   If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Convert.ToDouble(v, Inv) = 0 Then Throw Fail(8134, "Divide by zero error encountered.")
                                   Return v
                               End Function)
        Fn(conn, "sv_fail", Function(a)
                                Throw Fail(CInt(ToDouble(a(0))), S(a, 1))
                            End Function, False)
    End Sub
End Module
