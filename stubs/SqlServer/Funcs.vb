' Stand-in for Microsoft SQL Server: T-SQL built-in functions and date handling, registered into SQLite.
' Datetimes are stored as text 'yyyy-MM-dd HH:mm:ss.fff' so that they sort and compare as SQL Server's do.
Imports System.Text.RegularExpressions

Public Module Funcs
    Public Const DtFmt As String = "yyyy-MM-dd HH:mm:ss.fff"
    ' --dateformat mdy: dates pasted as text are read month first (as under a US culture); dmy is the default.
    Public MonthFirst As Boolean
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly DayFirst As New Regex("^\s*(\d{1,2})[/.\-](\d{1,2})[/.\-](\d{4})(?:[ T]+(\d{1,2})[:.](\d{1,2})(?:[:.](\d{1,2})(?:[.,](\d{1,7}))?)?\s*([AaPp][Mm])?)?\s*$", RegexOptions.Compiled)
    Private ReadOnly CanonRx As New Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}\.\d{3}$", RegexOptions.Compiled)
    Private ReadOnly Iso As New Regex("^\s*(\d{4})-(\d{1,2})-(\d{1,2})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.(\d{1,7}))?)?)?\s*$", RegexOptions.Compiled)

    Public Function Canon(d As DateTime) As String
        Return d.ToString(DtFmt, Inv)
    End Function

    ' Reads a date written in SQL text: ISO 'yyyy-MM-dd[ HH:mm[:ss[.fff]]]' or the culture's short form, day first
    ' ('14/12/2026', '14/12/2026 0:00:00'); month first only when the second number cannot be a month.
    Public Function TryDateLiteral(s As String, ByRef d As DateTime) As Boolean
        Dim y, mo, dd As Integer
        If s.Length = 8 AndAlso s.All(AddressOf Char.IsDigit) Then
            Return s(0) <> "0"c AndAlso DateTime.TryParseExact(s, "yyyyMMdd", Inv, DateTimeStyles.None, d) AndAlso d.Year >= 1900 AndAlso d.Year <= 2100
        End If
        ' the unseparated form with a time ('20261217 23:59:59.997') reads as its ISO twin
        If s.Length > 9 AndAlso s(8) = " "c AndAlso s.Substring(0, 8).All(AddressOf Char.IsDigit) Then s = s.Insert(6, "-").Insert(4, "-")
        Dim m = Iso.Match(s)
        If m.Success Then
            y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : dd = CInt(m.Groups(3).Value)
        Else
            m = DayFirst.Match(s)
            If Not m.Success Then Return False
            dd = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : y = CInt(m.Groups(3).Value)
            If (mo > 12 AndAlso dd <= 12) OrElse (MonthFirst AndAlso dd <= 12 AndAlso mo <= 12) Then
                Dim t = dd : dd = mo : mo = t
            End If
        End If
        If mo < 1 OrElse mo > 12 OrElse dd < 1 OrElse dd > DateTime.DaysInMonth(Math.Max(1, Math.Min(9999, y)), mo) OrElse y < 1 Then Return False
        Dim h = 0, mi = 0, se = 0, ms = 0.0
        If m.Groups(4).Success Then
            h = CInt(m.Groups(4).Value) : mi = CInt(m.Groups(5).Value)
            If m.Groups(6).Success Then se = CInt(m.Groups(6).Value)
            If m.Groups(7).Success Then ms = Double.Parse("0." & m.Groups(7).Value, Inv) * 1000
            If m.Groups.Count > 8 AndAlso m.Groups(8).Success Then
                Dim pm = m.Groups(8).Value.ToUpperInvariant() = "PM"
                If pm AndAlso h < 12 Then h += 12
                If Not pm AndAlso h = 12 Then h = 0
            End If
            If h > 23 OrElse mi > 59 OrElse se > 59 Then Return False
        End If
        d = New DateTime(y, mo, dd, h, mi, se).AddMilliseconds(Math.Round(ms))
        Return True
    End Function

    ' Date from any stored or pasted value; Nothing when it is not one.
    Public Function ToDate(v As Object) As DateTime?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is String Then
            Dim d As DateTime
            If TryDateLiteral(CStr(v), d) Then Return d
            Dim s = CStr(v).Trim()
            If s.Length = 8 AndAlso s.All(AddressOf Char.IsDigit) AndAlso DateTime.TryParseExact(s, "yyyyMMdd", Inv, DateTimeStyles.None, d) Then Return d
            If DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End If
        If TypeOf v Is Long OrElse TypeOf v Is Double Then
            Dim n = CDbl(v), d As DateTime
            ' a yyyyMMdd literal stored through numeric affinity
            If n >= 17530101 AndAlso n <= 99991231 AndAlso n = Math.Floor(n) AndAlso DateTime.TryParseExact(CLng(n).ToString(Inv), "yyyyMMdd", Inv, DateTimeStyles.None, d) Then Return d
            If Math.Abs(n) < 2958463 Then Return New DateTime(1900, 1, 1).AddDays(n)
        End If
        Return Nothing
    End Function

    Private Function IsNul(a As Object) As Boolean
        Return a Is Nothing OrElse TypeOf a Is DBNull
    End Function
    Private Function Str(a As Object) As String
        If TypeOf a Is Double Then Return NumText(CDbl(a))
        If TypeOf a Is Byte() Then Return Encoding.Latin1.GetString(CType(a, Byte()))
        Return Convert.ToString(a, Inv)
    End Function
    Public Function NumText(d As Double) As String
        If d = Math.Floor(d) AndAlso Math.Abs(d) < 1.0E+15 Then Return d.ToString("0", Inv)
        Return CDec(d).ToString(Inv)
    End Function
    Private Function Num(a As Object) As Double
        If TypeOf a Is String Then
            Dim r As Double
            Double.TryParse(CStr(a), NumberStyles.Float, Inv, r)
            Return r
        End If
        Return Convert.ToDouble(a, Inv)
    End Function
    Private Function Nullable(v As Object) As Object
        Return If(v Is Nothing, DBNull.Value, v)
    End Function

    Private Function DatePart(part As String, d As DateTime) As Long
        Select Case part.ToLowerInvariant().Trim("'"c)
            Case "year", "yy", "yyyy" : Return d.Year
            Case "quarter", "qq", "q" : Return (d.Month - 1) \ 3 + 1
            Case "month", "mm", "m" : Return d.Month
            Case "dayofyear", "dy", "y" : Return d.DayOfYear
            Case "day", "dd", "d" : Return d.Day
            Case "week", "wk", "ww" : Return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)
            Case "weekday", "dw", "w" : Return CInt(d.DayOfWeek) + 1
            Case "hour", "hh" : Return d.Hour
            Case "minute", "mi", "n" : Return d.Minute
            Case "second", "ss", "s" : Return d.Second
            Case "millisecond", "ms" : Return d.Millisecond
        End Select
        Return 0
    End Function

    Private Function DateAdd(part As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case part.ToLowerInvariant().Trim("'"c)
            Case "year", "yy", "yyyy" : Return d.AddYears(k)
            Case "quarter", "qq", "q" : Return d.AddMonths(3 * k)
            Case "month", "mm", "m" : Return d.AddMonths(k)
            Case "week", "wk", "ww" : Return d.AddDays(7 * k)
            Case "hour", "hh" : Return d.AddHours(k)
            Case "minute", "mi", "n" : Return d.AddMinutes(k)
            Case "second", "ss", "s" : Return d.AddSeconds(k)
            Case "millisecond", "ms" : Return d.AddMilliseconds(k)
        End Select
        Return d.AddDays(k)
    End Function

    Private Function DateDiff(part As String, a As DateTime, b As DateTime) As Long
        Select Case part.ToLowerInvariant().Trim("'"c)
            Case "year", "yy", "yyyy" : Return b.Year - a.Year
            Case "quarter", "qq", "q" : Return (b.Year - a.Year) * 4 + ((b.Month - 1) \ 3 - (a.Month - 1) \ 3)
            Case "month", "mm", "m" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "week", "wk", "ww" : Return CLng(Math.Floor((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays / 7))
            Case "hour", "hh" : Return CLng(Math.Floor((b - a.Date.AddHours(a.Hour)).TotalHours))
            Case "minute", "mi", "n" : Return CLng(Math.Floor((New DateTime(b.Year, b.Month, b.Day, b.Hour, b.Minute, 0) - New DateTime(a.Year, a.Month, a.Day, a.Hour, a.Minute, 0)).TotalMinutes))
            Case "second", "ss", "s" : Return CLng(Math.Floor((b.AddMilliseconds(-b.Millisecond) - a.AddMilliseconds(-a.Millisecond)).TotalSeconds))
            Case "millisecond", "ms" : Return CLng((b - a).TotalMilliseconds)
        End Select
        Return CLng((b.Date - a.Date).TotalDays)
    End Function

    Public Function ConvertText(v As Object, style As Integer) As Object
        If IsNul(v) Then Return DBNull.Value
        Dim d = If(TypeOf v Is String, ToDate(v), Nothing)
        If d Is Nothing Then Return Str(v)
        Dim f As String
        Select Case style
            Case 101 : f = "MM/dd/yyyy"
            Case 1 : f = "MM/dd/yy"
            Case 103 : f = "dd/MM/yyyy"
            Case 3 : f = "dd/MM/yy"
            Case 104 : f = "dd.MM.yyyy"
            Case 105 : f = "dd-MM-yyyy"
            Case 106 : f = "dd MMM yyyy"
            Case 108, 8 : f = "HH:mm:ss"
            Case 112 : f = "yyyyMMdd"
            Case 23 : f = "yyyy-MM-dd"
            Case 120, 20 : f = "yyyy-MM-dd HH:mm:ss"
            Case 121, 21, 25 : f = DtFmt
            Case 126 : f = "yyyy-MM-ddTHH:mm:ss.fff"
            Case Else
                Dim x = d.Value, h = x.Hour Mod 12
                Return String.Format(Inv, "{0} {1,2} {2} {3,2}:{4:00}{5}", x.ToString("MMM", Inv), x.Day, x.Year, If(h = 0, 12, h), x.Minute, If(x.Hour < 12, "AM", "PM"))
        End Select
        Return d.Value.ToString(f, Inv)
    End Function

    Public Function TypeBase(t As String) As String
        If t Is Nothing Then Return ""
        Dim s = t.ToLowerInvariant().Trim()
        Dim p = s.IndexOf("("c)
        If p >= 0 Then s = s.Substring(0, p).Trim()
        If s.EndsWith(" real") Then s = s.Substring(0, s.Length - 5)
        If s = "integer" Then s = "int"
        Return s
    End Function
    Public Function TypeArgs(t As String) As Integer()
        If t Is Nothing Then Return {}
        Dim m = Regex.Match(t, "\(\s*(-?\w+)\s*(?:,\s*(\d+)\s*)?\)")
        If Not m.Success Then Return {}
        If m.Groups(1).Value.ToLowerInvariant() = "max" OrElse m.Groups(1).Value.StartsWith("-") Then Return {-1}
        Dim a As Integer
        If Not Integer.TryParse(m.Groups(1).Value, a) Then Return {}
        If m.Groups(2).Success Then Return {a, CInt(m.Groups(2).Value)}
        Return {a}
    End Function

    Private Function TypeId(t As String) As Object
        Select Case TypeBase(t)
            Case "int" : Return 56L
            Case "bigint" : Return 127L
            Case "smallint" : Return 52L
            Case "tinyint" : Return 48L
            Case "bit" : Return 104L
            Case "decimal" : Return 106L
            Case "numeric" : Return 108L
            Case "money" : Return 60L
            Case "float" : Return 62L
            Case "real" : Return 59L
            Case "datetime" : Return 61L
            Case "smalldatetime" : Return 58L
            Case "date" : Return 40L
            Case "varchar" : Return 167L
            Case "char" : Return 175L
            Case "nchar" : Return 239L
            Case "text" : Return 35L
            Case "ntext" : Return 99L
            Case "image" : Return 34L
            Case "varbinary" : Return 165L
        End Select
        Return 231L
    End Function
    Public Function ColLength(t As String) As Object
        Dim a = TypeArgs(t)
        Select Case TypeBase(t)
            Case "int", "real", "smalldatetime" : Return 4L
            Case "bigint", "money", "float", "datetime" : Return 8L
            Case "smallint" : Return 2L
            Case "tinyint", "bit" : Return 1L
            Case "date" : Return 3L
            Case "decimal", "numeric"
                Dim p = If(a.Length > 0, a(0), 18)
                Return CLng(If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17))))
            Case "nvarchar", "nchar" : Return If(a.Length > 0, If(a(0) < 0, -1L, CLng(a(0)) * 2), 2L)
            Case "varchar", "char", "varbinary", "binary" : Return If(a.Length > 0, If(a(0) < 0, -1L, CLng(a(0))), 1L)
            Case "text", "ntext", "image" : Return 16L
        End Select
        Return 8L
    End Function

    Private Function PatternRegex(p As String) As String
        Dim sb As New StringBuilder, skip = 0
        For i = 0 To p.Length - 1
            Dim ch = p(i)
            If skip > 0 Then skip -= 1 : Continue For
            Select Case ch
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append(".")
                Case "["c
                    ' [abc], [a-z], [^a] and [_] are classes, as in SQL Server.
                    Dim close = p.IndexOf("]"c, i + 1)
                    If close < 0 Then sb.Append("\[") : Exit Select
                    sb.Append("[" & p.Substring(i + 1, close - i - 1).Replace("\", "\\") & "]")
                    skip = close - i
                Case Else : sb.Append(Regex.Escape(ch.ToString()))
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Sub F(conn As SqliteConnection, name As String, fn As Func(Of Object(), Object), Optional det As Boolean = True)
        conn.CreateFunction(Of Object)(name, Function(a) Nullable(fn(a)), det)
    End Sub

    ' One-argument function that returns NULL for NULL.
    Private Sub F1(conn As SqliteConnection, name As String, fn As Func(Of Object, Object))
        F(conn, name, Function(a) If(a.Length = 0 OrElse IsNul(a(0)), DBNull.Value, fn(a(0))))
    End Sub

    Public Sub Register(conn As SqliteConnection, dbName As String)
        conn.CreateCollation("TSQL", Function(x, y) String.Compare(x.TrimEnd(" "c), y.TrimEnd(" "c), Inv, CompareOptions.IgnoreCase))
        F(conn, "tsql_dbname", Function(a) dbName)
        F1(conn, "tsql_objid", Function(v)
                                   Dim h As UInteger = 2166136261UI
                                   For Each ch In Str(v).ToLowerInvariant()
                                       h = CUInt((CULng(h Xor CUInt(AscW(ch))) * 16777619UL) And &HFFFFFFFFUL)
                                   Next
                                   Return CLng(h And &H3FFFFFFFUI) + 1
                               End Function)
        F1(conn, "tsql_objname", Function(v)
                                     Dim s = Str(v).Trim()
                                     Dim parts = Regex.Matches(s, "\[((?:[^\]]|\]\])*)\]|""([^""]*)""|([^.\[\]""]+)")
                                     If parts.Count = 0 Then Return s
                                     Dim last = parts(parts.Count - 1)
                                     Return If(last.Groups(1).Success, last.Groups(1).Value.Replace("]]", "]"), If(last.Groups(2).Success, last.Groups(2).Value, last.Groups(3).Value.Trim()))
                                 End Function)
        F1(conn, "tsql_objtype", Function(v) If(Str(v) = "table", "U", If(Str(v) = "view", "V", "TR")))
        F1(conn, "tsql_typeid", Function(v) TypeId(Str(v)))
        F1(conn, "tsql_collen", Function(v) ColLength(Str(v)))
        F1(conn, "tsql_typename", Function(v) TypeBase(Str(v)))
        F1(conn, "tsql_charlen", Function(v)
                                     Dim b = TypeBase(Str(v))
                                     If Not b.Contains("char") AndAlso Not b.Contains("text") Then Return DBNull.Value
                                     Dim a = TypeArgs(Str(v))
                                     Return If(a.Length > 0, CLng(a(0)), If(b.Contains("text"), 2147483647L, 1L))
                                 End Function)
        F1(conn, "tsql_prec", Function(v)
                                  Dim a = TypeArgs(Str(v))
                                  Select Case TypeBase(Str(v))
                                      Case "decimal", "numeric" : Return If(a.Length > 0, CLng(a(0)), 18L)
                                      Case "int" : Return 10L
                                      Case "bigint" : Return 19L
                                      Case "money" : Return 19L
                                      Case "float" : Return 53L
                                  End Select
                                  Return DBNull.Value
                              End Function)
        F1(conn, "tsql_scale", Function(v)
                                   Dim a = TypeArgs(Str(v))
                                   Select Case TypeBase(Str(v))
                                       Case "decimal", "numeric" : Return If(a.Length > 1, CLng(a(1)), 0L)
                                       Case "int", "bigint" : Return 0L
                                       Case "money" : Return 4L
                                   End Select
                                   Return DBNull.Value
                               End Function)
        F(conn, "tsql_left", Function(a)
                                 If IsNul(a(0)) OrElse IsNul(a(1)) Then Return DBNull.Value
                                 Dim s = Str(a(0)), n = CInt(Num(a(1)))
                                 Return s.Substring(0, Math.Max(0, Math.Min(n, s.Length)))
                             End Function)
        F(conn, "tsql_right", Function(a)
                                  If IsNul(a(0)) OrElse IsNul(a(1)) Then Return DBNull.Value
                                  Dim s = Str(a(0)), n = Math.Max(0, Math.Min(CInt(Num(a(1))), s.Length))
                                  Return s.Substring(s.Length - n)
                              End Function)
        F(conn, "tsql_substring", Function(a)
                                      If IsNul(a(0)) OrElse IsNul(a(1)) Then Return DBNull.Value
                                      Dim s = Str(a(0)), st = CInt(Num(a(1))), n = If(a.Length > 2 AndAlso Not IsNul(a(2)), CInt(Num(a(2))), s.Length)
                                      Dim e = Math.Min(s.Length, st - 1 + n)
                                      st = Math.Max(1, st)
                                      If e < st Then Return ""
                                      Return s.Substring(st - 1, e - st + 1)
                                  End Function)
        F1(conn, "tsql_len", Function(v) CLng(Str(v).TrimEnd(" "c).Length))
        F1(conn, "tsql_datalength", Function(v) If(TypeOf v Is Byte(), CLng(CType(v, Byte()).Length), If(TypeOf v Is String, CLng(Str(v).Length * 2), 8L)))
        F(conn, "tsql_charindex", Function(a)
                                      If IsNul(a(0)) OrElse IsNul(a(1)) Then Return DBNull.Value
                                      Dim st = If(a.Length > 2 AndAlso Not IsNul(a(2)), Math.Max(1, CInt(Num(a(2)))), 1)
                                      Dim s = Str(a(1))
                                      If st > s.Length Then Return 0L
                                      Return CLng(s.IndexOf(Str(a(0)), st - 1, StringComparison.OrdinalIgnoreCase) + 1)
                                  End Function)
        F(conn, "tsql_patindex", Function(a)
                                     If IsNul(a(0)) OrElse IsNul(a(1)) Then Return DBNull.Value
                                     Dim p = Str(a(0)).Trim("%"c)
                                     Dim m = Regex.Match(Str(a(1)), PatternRegex(p), RegexOptions.IgnoreCase)
                                     Return If(m.Success, CLng(m.Index + 1), 0L)
                                 End Function)
        ' X LIKE Y calls like(Y, X): SQL Server's LIKE, with [ ] classes and case ignored.
        F(conn, "like", Function(a) If(IsNul(a(0)) OrElse IsNul(a(1)), DBNull.Value,
                                       CObj(If(Regex.IsMatch(Str(a(1)), "^(?:" & PatternRegex(Str(a(0))) & ")$", RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1L, 0L))))
        F(conn, "tsql_replicate", Function(a) If(IsNul(a(0)) OrElse IsNul(a(1)), DBNull.Value, String.Concat(Enumerable.Repeat(Str(a(0)), Math.Max(0, CInt(Num(a(1))))))))
        F1(conn, "tsql_space", Function(v) New String(" "c, Math.Max(0, CInt(Num(v)))))
        F1(conn, "tsql_reverse", Function(v) New String(Str(v).Reverse().ToArray()))
        F(conn, "tsql_stuff", Function(a)
                                  If IsNul(a(0)) Then Return DBNull.Value
                                  Dim s = Str(a(0)), st = CInt(Num(a(1))) - 1, n = CInt(Num(a(2)))
                                  If st < 0 OrElse st > s.Length Then Return DBNull.Value
                                  Return s.Substring(0, st) & If(IsNul(a(3)), "", Str(a(3))) & s.Substring(Math.Min(s.Length, st + n))
                              End Function)
        F(conn, "tsql_concat", Function(a) String.Concat(a.Select(Function(x) If(IsNul(x), "", Str(x)))))
        F(conn, "tsql_strfn", Function(a)
                                  If IsNul(a(0)) Then Return DBNull.Value
                                  Dim len = If(a.Length > 1, CInt(Num(a(1))), 10), dec = If(a.Length > 2, CInt(Num(a(2))), 0)
                                  Dim s = Math.Round(Num(a(0)), dec, MidpointRounding.AwayFromZero).ToString("F" & dec, Inv)
                                  Return If(s.Length > len, New String("*"c, len), s.PadLeft(len))
                              End Function)
        ' CAST(datetime AS varchar) gives SQL Server's default style, e.g. "Dec 14 2026 12:00AM"
        F1(conn, "tsql_str", Function(v) If(TypeOf v Is String AndAlso CanonRx.IsMatch(CStr(v)), ConvertText(v, 0), Str(v)))
        F(conn, "tsql_convert_text", Function(a) ConvertText(a(0), If(a.Length > 1 AndAlso Not IsNul(a(1)), CInt(Num(a(1))), 0)))
        F(conn, "tsql_todec", Function(a)
                                  If IsNul(a(0)) Then Return DBNull.Value
                                  Return Math.Round(Num(a(0)), If(a.Length > 1, CInt(Num(a(1))), 0), MidpointRounding.AwayFromZero)
                              End Function)
        F1(conn, "tsql_toint", Function(v) If(TypeOf v Is Long, v, CLng(Math.Truncate(Num(v)))))
        F1(conn, "tsql_tonum", Function(v)
                                   If TypeOf v Is Long OrElse TypeOf v Is Double Then Return v
                                   Return Num(v)
                               End Function)
        F1(conn, "tsql_bit", Function(v) If(TypeOf v Is String, If(Str(v).Equals("true", StringComparison.OrdinalIgnoreCase), 1L, If(Str(v).Equals("false", StringComparison.OrdinalIgnoreCase), 0L, If(Num(v) <> 0, 1L, 0L))), If(Num(v) <> 0, 1L, 0L)))
        F1(conn, "tsql_datetime", Function(v)
                                      Dim d = ToDate(v)
                                      Return If(d.HasValue, CObj(Canon(d.Value)), DBNull.Value)
                                  End Function)
        F1(conn, "tsql_date", Function(v)
                                  Dim d = ToDate(v)
                                  Return If(d.HasValue, CObj(Canon(d.Value.Date)), DBNull.Value)
                              End Function)
        F1(conn, "tsql_isdate", Function(v) If(ToDate(If(TypeOf v Is String, v, Nothing)).HasValue, 1L, 0L))
        F1(conn, "tsql_isnumeric", Function(v)
                                       Dim r As Double
                                       Return If(TypeOf v Is Long OrElse TypeOf v Is Double OrElse Double.TryParse(Str(v), NumberStyles.Float, Inv, r), 1L, 0L)
                                   End Function)
        F(conn, "tsql_getdate", Function(a) Canon(DateTime.Now), False)
        F(conn, "tsql_getutcdate", Function(a) Canon(DateTime.UtcNow), False)
        F(conn, "tsql_newid", Function(a) Guid.NewGuid().ToString().ToUpperInvariant(), False)
        F(conn, "tsql_datepart", Function(a)
                                     Dim d = ToDate(a(1))
                                     Return If(d.HasValue, CObj(DatePart(Str(a(0)), d.Value)), DBNull.Value)
                                 End Function)
        F1(conn, "tsql_year", Function(v)
                                  Dim d = ToDate(v)
                                  Return If(d.HasValue, CObj(CLng(d.Value.Year)), DBNull.Value)
                              End Function)
        F1(conn, "tsql_month", Function(v)
                                   Dim d = ToDate(v)
                                   Return If(d.HasValue, CObj(CLng(d.Value.Month)), DBNull.Value)
                               End Function)
        F1(conn, "tsql_day", Function(v)
                                 Dim d = ToDate(v)
                                 Return If(d.HasValue, CObj(CLng(d.Value.Day)), DBNull.Value)
                             End Function)
        F(conn, "tsql_datename", Function(a)
                                     Dim d = ToDate(a(1))
                                     If Not d.HasValue Then Return DBNull.Value
                                     Select Case Str(a(0)).ToLowerInvariant()
                                         Case "month", "mm", "m" : Return d.Value.ToString("MMMM", Inv)
                                         Case "weekday", "dw", "w" : Return d.Value.ToString("dddd", Inv)
                                     End Select
                                     Return DatePart(Str(a(0)), d.Value).ToString(Inv)
                                 End Function)
        F(conn, "tsql_dateadd", Function(a)
                                    Dim d = ToDate(a(2))
                                    If Not d.HasValue OrElse IsNul(a(1)) Then Return DBNull.Value
                                    Return Canon(DateAdd(Str(a(0)), Num(a(1)), d.Value))
                                End Function)
        F(conn, "tsql_datediff", Function(a)
                                     Dim d1 = ToDate(a(1)), d2 = ToDate(a(2))
                                     If Not d1.HasValue OrElse Not d2.HasValue Then Return DBNull.Value
                                     Return DateDiff(Str(a(0)), d1.Value, d2.Value)
                                 End Function)
        F1(conn, "tsql_eomonth", Function(v)
                                     Dim d = ToDate(v)
                                     If Not d.HasValue Then Return DBNull.Value
                                     Return Canon(New DateTime(d.Value.Year, d.Value.Month, DateTime.DaysInMonth(d.Value.Year, d.Value.Month)))
                                 End Function)
        F(conn, "tsql_datefromparts", Function(a) If(a.Any(AddressOf IsNul), DBNull.Value, CObj(Canon(New DateTime(CInt(Num(a(0))), CInt(Num(a(1))), CInt(Num(a(2))))))))
        F(conn, "tsql_format", Function(a)
                                   If IsNul(a(0)) Then Return DBNull.Value
                                   Dim fmt = Str(a(1))
                                   Dim d = If(TypeOf a(0) Is String, ToDate(a(0)), Nothing)
                                   If d.HasValue Then Return d.Value.ToString(fmt, Inv)
                                   Return Num(a(0)).ToString(fmt, Inv)
                               End Function)
        F1(conn, "ceiling", Function(v) Math.Ceiling(Num(v)))
        F1(conn, "floor", Function(v) Math.Floor(Num(v)))
        F1(conn, "sqrt", Function(v) Math.Sqrt(Num(v)))
        F1(conn, "square", Function(v) Num(v) * Num(v))
        F1(conn, "sign", Function(v) CLng(Math.Sign(Num(v))))
        F1(conn, "exp", Function(v) Math.Exp(Num(v)))
        F(conn, "log", Function(a) If(IsNul(a(0)), DBNull.Value, If(a.Length > 1, Math.Log(Num(a(0)), Num(a(1))), Math.Log(Num(a(0))))))
        F(conn, "power", Function(a) If(IsNul(a(0)) OrElse IsNul(a(1)), DBNull.Value, CObj(Math.Pow(Num(a(0)), Num(a(1))))))
        F(conn, "tsql_round", Function(a)
                                  If IsNul(a(0)) Then Return DBNull.Value
                                  Dim n = If(a.Length > 1 AndAlso Not IsNul(a(1)), CInt(Num(a(1))), 0)
                                  Dim trunc = a.Length > 2 AndAlso Not IsNul(a(2)) AndAlso Num(a(2)) <> 0
                                  Dim x = CDec(Num(a(0))), f = CDec(Math.Pow(10, n))
                                  Dim r = If(trunc, Math.Truncate(x * f) / f, Math.Round(x * f, MidpointRounding.AwayFromZero) / f)
                                  If TypeOf a(0) Is Long Then Return CLng(r)
                                  Return CDbl(r)
                              End Function)
    End Sub
End Module
