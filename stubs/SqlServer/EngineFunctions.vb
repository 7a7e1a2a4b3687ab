' Moteur de la doublure de SQL Server : fonctions T-SQL déclarées dans SQLite et conversions de valeurs.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Friend Module TFuncs
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly US As New CultureInfo("en-US")
    Private ReadOnly LikeCache As New Concurrent.ConcurrentDictionary(Of String, Regex)

    Public Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function IsNum(v As Object) As Boolean
        Return TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal
    End Function

    Public Function ToDate(v As Object, Optional style As Integer = 0) As DateTime?
        If IsNull(v) Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v)
        If IsNum(v) Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
        Dim s = CStr(v).Trim(), d As DateTime
        If s = "" Then Return New DateTime(1900, 1, 1)
        Dim fm = If(style = 103, {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss"}, {"yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss",
            "yyyy-MM-dd HH:mm", "yyyy-M-d", "yyyyMMdd", "yyyy.MM.dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "HH:mm", "H:mm", "HH:mm:ss",
            "HH:mm:ss.fff", "MM/dd/yyyy", "M/d/yyyy", "MMM d yyyy h:mmtt", "dd/MM/yyyy"})
        If DateTime.TryParseExact(s, fm, Inv, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
            If d.Year = 1 Then d = New DateTime(1900, 1, 1).Add(d.TimeOfDay)
            Return d
        End If
        Throw New EngineError(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    Public Function ToNum(v As Object) As Object
        If IsNull(v) Then Return Nothing
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return v
        If IsNum(v) Then Return CDbl(v)
        Dim s = CStr(v).Trim(), l As Long, d As Double
        If s = "" Then Return 0L
        If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
        If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
        Return Nothing
    End Function

    ' Texte d'une valeur comme SQL Server la convertit en varchar
    Public Function ToStr(v As Object, Optional style As Integer = 0) As String
        If IsNull(v) Then Return Nothing
        ' A float becomes fixed-point text with up to 14 decimals, so 1234567.5 gives "1234567.5",
        ' whereas SQL Server's default style keeps at most six digits and switches to scientific
        ' notation (1.23457e+006).
        If TypeOf v Is Double Then Return CDbl(v).ToString("0.##############", Inv)
        If IsNum(v) Then Return Convert.ToString(v, Inv)
        ' Binary turns into hex digits with no 0x prefix, so bytes 1 and 171 give "01AB", while
        ' SQL Server's default conversion copies the bytes as characters.
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Dim s = CStr(v)
        If Not Regex.IsMatch(s, DateRx) Then Return s
        Dim d = ToDate(s).Value
        Select Case style
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 108, 8 : Return d.ToString("HH:mm:ss", Inv)
            Case 102 : Return d.ToString("yyyy.MM.dd", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
            Case 120, 20 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
            Case 121, 21 : Return s
            Case Else : Return d.ToString("MMM ", US) & d.Day.ToString().PadLeft(2) & d.ToString(" yyyy h:mmtt", US)
        End Select
    End Function

    ' CAST / CONVERT vers un type T-SQL ('int', 'varchar(10)', 'decimal(5,2)', 'date'...)
    Public Function CastTo(v As Object, type As String, style As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim m = Regex.Match(type.ToLowerInvariant(), "^(\w+)(?:\((\w+)(?:,(\d+))?\))?")
        Dim b = m.Groups(1).Value, a1 = m.Groups(2).Value, st = If(IsNull(style) OrElse TypeOf style Is String, 0, CInt(style))
        Select Case b
            Case "int", "bigint", "smallint", "tinyint", "bit"
                Dim n = ToNum(v)
                If n Is Nothing Then Throw New EngineError(245, $"Conversion failed when converting the varchar value '{v}' to data type {b}.")
                ' A string such as '1.5' is truncated to 1, and no range is checked for smallint
                ' or tinyint, whereas SQL Server raises a conversion error for '1.5' and an
                ' overflow for CAST(300 AS tinyint).
                Dim r = If(TypeOf n Is Double, CLng(Math.Truncate(CDbl(n))), CLng(n))
                Return If(b = "bit", If(r <> 0, 1L, 0L), r)
            Case "float", "real"
                Dim n = ToNum(v)
                If n Is Nothing Then Throw New EngineError(8114, "Error converting data type varchar to float.")
                Return CDbl(n)
            Case "decimal", "numeric", "money", "smallmoney"
                Dim n = ToNum(v)
                If n Is Nothing Then Throw New EngineError(8114, "Error converting data type varchar to numeric.")
                Dim p = If(a1 = "", 18, CInt(a1)), sc = If(m.Groups(3).Success, CInt(m.Groups(3).Value), If(b.EndsWith("money"), 4, 0))
                Dim r = Math.Round(CDbl(n), sc, MidpointRounding.AwayFromZero)
                If Math.Abs(r) >= Math.Pow(10, p - sc) Then Throw New EngineError(8115, "Arithmetic overflow error converting numeric to data type numeric.")
                If TypeOf style Is String Then Return r.ToString("F" & sc, Inv) ' texte pour CONCAT
                Return r
            Case "date" : Return FmtDate(ToDate(v, st).Value.Date)
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset" : Return FmtDate(ToDate(v, st).Value)
            Case "time" : Return ToDate(v, st).Value.ToString("HH:mm:ss", Inv)
            Case Else
                ' char(n) is not padded with spaces up to n characters, as SQL Server pads it.
                Dim s = ToStr(v, st), n = If(a1 = "", 30, If(a1 = "max", Integer.MaxValue, CInt(a1)))
                Return If(s.Length > n, s.Substring(0, n), s)
        End Select
    End Function

    Private Function Part(p As String) As String
        Select Case p
            Case "yy", "yyyy" : Return "year"
            Case "qq", "q" : Return "quarter"
            Case "mm", "m" : Return "month"
            Case "dy", "y" : Return "dayofyear"
            Case "dd", "d" : Return "day"
            Case "wk", "ww" : Return "week"
            Case "dw", "w" : Return "weekday"
            Case "hh" : Return "hour"
            Case "mi", "n" : Return "minute"
            Case "ss", "s" : Return "second"
            Case "ms" : Return "millisecond"
        End Select
        Return p
    End Function

    Private Function DateAdd(p As String, n As Object, d As Object) As Object
        If IsNull(n) OrElse IsNull(d) Then Return Nothing
        Dim x = ToDate(d).Value, k = CLng(Math.Truncate(CDbl(ToNum(n))))
        Select Case Part(p)
            Case "year" : x = x.AddYears(CInt(k))
            Case "quarter" : x = x.AddMonths(CInt(k * 3))
            Case "month" : x = x.AddMonths(CInt(k))
            Case "week" : x = x.AddDays(k * 7)
            Case "hour" : x = x.AddHours(k)
            Case "minute" : x = x.AddMinutes(k)
            Case "second" : x = x.AddSeconds(k)
            Case "millisecond" : x = x.AddMilliseconds(k)
            ' Unknown datepart names fall through to adding days, where SQL Server rejects them.
            Case Else : x = x.AddDays(k)
        End Select
        Return FmtDate(x)
    End Function

    Private Function DateDiff(p As String, a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return Nothing
        Dim x = ToDate(a).Value, y = ToDate(b).Value
        Select Case Part(p)
            Case "year" : Return CLng(y.Year - x.Year)
            Case "quarter" : Return CLng((y.Year * 4 + (y.Month - 1) \ 3) - (x.Year * 4 + (x.Month - 1) \ 3))
            Case "month" : Return CLng((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month))
            Case "week" : Return CLng((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7)
            Case "hour" : Return y.Ticks \ TimeSpan.TicksPerHour - x.Ticks \ TimeSpan.TicksPerHour
            Case "minute" : Return y.Ticks \ TimeSpan.TicksPerMinute - x.Ticks \ TimeSpan.TicksPerMinute
            Case "second" : Return y.Ticks \ TimeSpan.TicksPerSecond - x.Ticks \ TimeSpan.TicksPerSecond
            Case "millisecond" : Return CLng((y - x).TotalMilliseconds)
            Case Else : Return CLng((y.Date - x.Date).TotalDays)
        End Select
    End Function

    Private Function DatePart(p As String, d As Object) As Object
        If IsNull(d) Then Return Nothing
        Dim x = ToDate(d).Value
        Select Case Part(p)
            Case "year" : Return CLng(x.Year)
            Case "quarter" : Return CLng((x.Month - 1) \ 3 + 1)
            Case "month" : Return CLng(x.Month)
            Case "dayofyear" : Return CLng(x.DayOfYear)
            Case "week" : Return CLng((x.DayOfYear + CInt(New DateTime(x.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1)
            ' Sunday is always 1, as under the default DATEFIRST 7; SQL Server honours a different
            ' SET DATEFIRST, and this code does not.
            Case "weekday" : Return CLng(x.DayOfWeek) + 1
            Case "hour" : Return CLng(x.Hour)
            Case "minute" : Return CLng(x.Minute)
            Case "second" : Return CLng(x.Second)
            Case Else : Return CLng(x.Day)
        End Select
    End Function

    ' Opérateur + : concaténation si une chaîne non numérique est en jeu, sinon addition
    Private Function Add(a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return Nothing
        If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
        If TypeOf a Is String AndAlso Regex.IsMatch(CStr(a), DateRx) Then Return DateAdd("day", b, a)
        Dim x = ToNum(a), y = ToNum(b)
        ' A string that is neither a date nor a number, added to a number, is concatenated with
        ' it, where SQL Server raises a conversion error.
        If x Is Nothing OrElse y Is Nothing Then Return ToStr(a) & ToStr(b)
        If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) + CLng(y)
        Return CDbl(x) + CDbl(y)
    End Function

    Private Function Div(a As Object, b As Object) As Object
        Dim x = ToNum(a), y = ToNum(b)
        ' A non-numeric operand gives NULL rather than SQL Server's conversion error.
        If x Is Nothing OrElse y Is Nothing Then Return Nothing
        If CDbl(y) = 0 Then Throw New EngineError(8134, "Divide by zero error encountered.")
        If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) \ CLng(y)
        Return CDbl(x) / CDbl(y)
    End Function

    Private Function Fmt(v As Object, f As String) As Object
        If IsNull(v) OrElse IsNull(f) Then Return Nothing
        ' Formatting always uses en-US and takes no culture argument, while SQL Server's FORMAT
        ' accepts one and otherwise follows the session language.
        If IsNum(v) Then Return CDec(v).ToString(f, US)
        Dim n = If(Regex.IsMatch(CStr(v), DateRx), Nothing, ToNum(v))
        If n IsNot Nothing Then Return CDec(n).ToString(f, US)
        Return ToDate(v).Value.ToString(f, US)
    End Function

    ''' <summary>
    ''' Matching is case-insensitive whatever the collation, and no ESCAPE character is supported;
    ''' SQL Server's LIKE takes both into account.
    ''' </summary>
    Public Function LikeMatch(pat As Object, v As Object) As Object
        If IsNull(pat) OrElse IsNull(v) Then Return Nothing
        Dim rx = LikeCache.GetOrAdd(ToStr(pat), Function(p)
                                                   Dim sb As New Text.StringBuilder("^"), i = 0
                                                   While i < p.Length
                                                       Dim ch = p(i)
                                                       If ch = "%"c Then
                                                           sb.Append(".*")
                                                       ElseIf ch = "_"c Then
                                                           sb.Append(".")
                                                       ElseIf ch = "["c AndAlso p.IndexOf("]"c, i + 1) > i Then
                                                           Dim j = p.IndexOf("]"c, i + 1), body = p.Substring(i + 1, j - i - 1)
                                                           sb.Append("[").Append(If(body.StartsWith("^"), "^" & Regex.Escape(body.Substring(1)), Regex.Escape(body)).Replace("\-", "-")).Append("]")
                                                           i = j
                                                       Else
                                                           sb.Append(Regex.Escape(ch.ToString()))
                                                       End If
                                                       i += 1
                                                   End While
                                                   Return New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
                                               End Function)
        Return If(rx.IsMatch(ToStr(v)), 1L, 0L)
    End Function

    Private Function Str(v As Object) As String
        Return If(IsNull(v), Nothing, ToStr(v))
    End Function

    ' Déclare les fonctions T-SQL sur une connexion SQLite
    Public Sub Register(cn As SqliteConnection, getAcc As Func(Of Object), setAcc As Func(Of Object, Object))
        cn.CreateCollation("TCI", Function(x, y) String.Compare(x.TrimEnd(), y.TrimEnd(), CultureInfo.InvariantCulture, CompareOptions.IgnoreCase))
        cn.CreateFunction(Of Object, Object, Object)("like", AddressOf LikeMatch, True)
        cn.CreateFunction(Of Object, Object, Object)("t_add", AddressOf Add, True)
        cn.CreateFunction(Of Object, Object, Object)("t_div", AddressOf Div, True)
        cn.CreateFunction(Of Object, String, Object, Object)("t_cast", AddressOf CastTo, True)
        cn.CreateFunction(Of Object, Object, Object)("t_isnull", Function(a, b) If(IsNull(a), b, a), True)
        cn.CreateFunction("t_getdate", Function() FmtDate(DateTime.Now), False)
        cn.CreateFunction(Of Object, Object, Object)("t_format", Function(v, f) Fmt(v, Str(f)), True)
        cn.CreateFunction(Of String, Object, Object, Object)("t_dateadd", AddressOf DateAdd, True)
        cn.CreateFunction(Of String, Object, Object, Object)("t_datediff", AddressOf DateDiff, True)
        cn.CreateFunction(Of String, Object, Object)("t_datepart", AddressOf DatePart, True)
        cn.CreateFunction(Of Object, Object)("t_year", Function(d) DatePart("year", d), True)
        cn.CreateFunction(Of Object, Object)("t_month", Function(d) DatePart("month", d), True)
        cn.CreateFunction(Of Object, Object)("t_day", Function(d) DatePart("day", d), True)
        cn.CreateFunction(Of Object, Object)("t_len", Function(s) If(IsNull(s), Nothing, CObj(CLng(ToStr(s).TrimEnd().Length))), True)
        cn.CreateFunction(Of Object, Object, Object)("t_left", Function(s, n) If(IsNull(s) OrElse IsNull(n), Nothing, ToStr(s).Substring(0, Math.Min(CInt(ToNum(n)), ToStr(s).Length))), True)
        cn.CreateFunction(Of Object, Object, Object)("t_right", Function(s, n) If(IsNull(s) OrElse IsNull(n), Nothing, ToStr(s).Substring(Math.Max(0, ToStr(s).Length - CInt(ToNum(n))))), True)
        cn.CreateFunction(Of Object, Object, Object, Object)("t_substring", Function(s, a, n)
                                                                               If IsNull(s) Then Return Nothing
                                                                               Dim x = ToStr(s), st = CInt(ToNum(a)) - 1, en = Math.Min(x.Length, st + CInt(ToNum(n)))
                                                                               st = Math.Max(0, st)
                                                                               ' A negative length gives an empty string, where SQL
                                                                               ' Server reports an invalid length parameter.
                                                                               Return If(en <= st, "", x.Substring(st, en - st))
                                                                           End Function, True)
        cn.CreateFunction(Of Object, Object, Object)("t_charindex", Function(f, s) If(IsNull(f) OrElse IsNull(s), Nothing, CObj(CLng(ToStr(s).IndexOf(ToStr(f), StringComparison.OrdinalIgnoreCase) + 1))), True)
        cn.CreateFunction("t_concat", Function(a As Object()) String.Concat(a.Select(Function(x) If(Str(x), ""))), True)
        ' There is no optional quote-character argument and no 128-character limit, while SQL
        ' Server returns NULL for longer input.
        cn.CreateFunction(Of Object, Object)("t_quotename", Function(s) If(IsNull(s), Nothing, "[" & ToStr(s).Replace("]", "]]") & "]"), True)
        cn.CreateFunction(Of Object, Object)("t_upper", Function(s) Str(s)?.ToUpperInvariant(), True)
        cn.CreateFunction(Of Object, Object)("t_lower", Function(s) Str(s)?.ToLowerInvariant(), True)
        cn.CreateFunction("t_getacc", Function() getAcc(), False)
        cn.CreateFunction(Of Object, Object)("t_setacc", Function(v) setAcc(v), False)
    End Sub
End Module
