' Stand-in for Microsoft SQL Server: rewrites T-SQL expressions and queries into SQLite SQL
' (names, table hints, + on strings, TOP, built-in functions, CAST/CONVERT, date literals).

Public Class TxCtx
    Public Db As Db
    Public Params As Dictionary(Of String, Object)
    Public Tables As New List(Of String)
End Class

Public Module Translate
    Private ReadOnly Hint As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "UPDLOCK", "HOLDLOCK", "ROWLOCK", "PAGLOCK", "TABLOCK", "TABLOCKX", "READPAST", "XLOCK", "READUNCOMMITTED",
        "READCOMMITTED", "REPEATABLEREAD", "SERIALIZABLE", "NOWAIT", "INDEX", "FORCESEEK", "NOEXPAND", "READCOMMITTEDLOCK"}
    ' Words SQLite reserves that T-SQL code uses as plain names.
    Private ReadOnly SqliteReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "LIMIT", "OFFSET", "GLOB", "REGEXP", "MATCH", "ISNULL", "NOTNULL", "INDEXED", "RETURNING", "NOTHING", "WINDOW", "FILTER",
        "DO", "TEMP", "TEMPORARY", "AUTOINCREMENT", "VACUUM", "PRAGMA", "ATTACH", "DETACH", "REINDEX", "SAVEPOINT", "RELEASE",
        "DEFERRABLE", "TRANSACTION", "ANALYZE", "EXPLAIN", "QUERY", "PLAN", "RAISE", "ABORT", "FAIL", "IGNORE", "CONFLICT", "ROWID"}
    Private ReadOnly StrFns As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "LEFT", "RIGHT", "SUBSTRING", "REPLACE", "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "REPLICATE", "SPACE", "STR", "CONCAT",
        "REVERSE", "STUFF", "CHAR", "NCHAR", "FORMAT", "DATENAME", "NEWID", "DB_NAME", "QUOTENAME"}
    Private ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "ifnull"}, {"LEN", "tsql_len"}, {"DATALENGTH", "tsql_datalength"}, {"SUBSTRING", "tsql_substring"}, {"LEFT", "tsql_left"},
        {"RIGHT", "tsql_right"}, {"CHARINDEX", "tsql_charindex"}, {"PATINDEX", "tsql_patindex"}, {"REPLICATE", "tsql_replicate"},
        {"SPACE", "tsql_space"}, {"REVERSE", "tsql_reverse"}, {"STUFF", "tsql_stuff"}, {"CONCAT", "tsql_concat"}, {"STR", "tsql_strfn"},
        {"YEAR", "tsql_year"}, {"MONTH", "tsql_month"}, {"DAY", "tsql_day"}, {"EOMONTH", "tsql_eomonth"}, {"DATEFROMPARTS", "tsql_datefromparts"},
        {"ISDATE", "tsql_isdate"}, {"ISNUMERIC", "tsql_isnumeric"}, {"NEWID", "tsql_newid"}, {"FORMAT", "tsql_format"}, {"ROUND", "tsql_round"},
        {"COUNT_BIG", "count"}, {"ASCII", "unicode"}, {"UNICODE", "unicode"}, {"NCHAR", "char"}, {"GETDATE", "tsql_getdate"},
        {"SYSDATETIME", "tsql_getdate"}, {"GETUTCDATE", "tsql_getutcdate"}, {"SYSUTCDATETIME", "tsql_getutcdate"}, {"DB_NAME", "tsql_dbname"},
        {"SCOPE_IDENTITY", "last_insert_rowid"}}

    Public Function Toks(s As String) As List(Of Tok)
        Return Sql.Tokenize(s)
    End Function

    Public Function Tx(t As List(Of Tok), ctx As TxCtx) As List(Of Tok)
        Dim a = Names(t, ctx)
        a = Hints(a)
        a = Concat(a, 0, a.Count, ctx)
        Return Rewrite(a, 0, a.Count, ctx)
    End Function

    Public Function TxS(t As List(Of Tok), ctx As TxCtx) As String
        Return Sql.Emit(Tx(t, ctx))
    End Function

    ' Reads a multi-part name at i (a.b.c, a..c); returns the parts (Nothing for an empty part) and the index after it.
    Public Function NameParts(t As List(Of Tok), i As Integer, ByRef after As Integer) As List(Of Tok)
        Dim parts As New List(Of Tok) From {t(i)}
        Dim j = i
        While j + 1 < t.Count AndAlso t(j + 1).IsOp(".")
            If j + 2 < t.Count AndAlso t(j + 2).IsOp(".") Then
                parts.Add(Nothing) : j += 1
            ElseIf j + 2 < t.Count AndAlso (t(j + 2).Kind = TK.Word OrElse t(j + 2).Kind = TK.QIdent OrElse t(j + 2).IsOp("*")) Then
                parts.Add(t(j + 2)) : j += 2
            Else
                Exit While
            End If
        End While
        after = j + 1
        Return parts
    End Function

    ' The object name of a multi-part name, without database and schema.
    Public Function ObjName(parts As List(Of Tok)) As String
        Return parts(parts.Count - 1).Text
    End Function

    Private Function DatabasesQuery() As List(Of Tok)
        Dim sel = Dbs.List().Select(Function(n, k) "SELECT '" & n.Replace("'", "''") & "' AS name, " & (k + 1) & " AS database_id, " & (k + 1) & " AS dbid, 0 AS state, 'ONLINE' AS state_desc")
        Return Sql.Tokenize("(" & String.Join(" UNION ALL ", sel) & ")")
    End Function

    Private Function Names(t As List(Of Tok), ctx As TxCtx) As List(Of Tok)
        Dim o As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            Dim x = t(i)
            If Not x.IsName OrElse (i > 0 AndAlso t(i - 1).IsOp(".")) Then
                o.Add(x) : i += 1 : Continue While
            End If
            Dim after As Integer
            Dim parts = NameParts(t, i, after)
            i = after
            Dim low = parts.Select(Function(p) If(p Is Nothing, "", p.Text.ToLowerInvariant())).ToList()
            Dim k = low.IndexOf("sys")
            If k >= 0 AndAlso k + 1 < parts.Count AndAlso parts(k + 1) IsNot Nothing Then
                If low(k + 1) = "databases" OrElse low(k + 1) = "sysdatabases" Then
                    o.AddRange(DatabasesQuery())
                Else
                    o.Add(New Tok(TK.QIdent, "sys." & low(k + 1)))
                End If
                For m = k + 2 To parts.Count - 1 : o.Add(New Tok(TK.Op, ".")) : o.Add(parts(m)) : Next
                Continue While
            End If
            k = low.IndexOf("information_schema")
            If k >= 0 AndAlso k + 1 < parts.Count Then
                o.Add(New Tok(TK.QIdent, "INFORMATION_SCHEMA." & parts(k + 1).Text.ToUpperInvariant()))
                Continue While
            End If
            If low(low.Count - 1) = "sysdatabases" Then o.AddRange(DatabasesQuery()) : Continue While
            Dim start = 0
            If parts.Count >= 2 AndAlso (low(0) = "dbo" OrElse low(0) = "") Then start = 1
            If parts.Count >= 3 AndAlso (low(1) = "dbo" OrElse low(1) = "") Then start = 2
            If start < parts.Count AndAlso ctx.Db.Table(parts(start).Text) IsNot Nothing AndAlso Not ctx.Tables.Contains(parts(start).Text, StringComparer.OrdinalIgnoreCase) Then ctx.Tables.Add(parts(start).Text)
            For m = start To parts.Count - 1
                If m > start Then o.Add(New Tok(TK.Op, "."))
                o.Add(If(parts(m), New Tok(TK.Word, "main")))
            Next
        End While
        Return o
    End Function

    Private Function Hints(t As List(Of Tok)) As List(Of Tok)
        Dim o As New List(Of Tok)
        Dim i = 0
        While i < t.Count
            If t(i).IsW("WITH") AndAlso i + 2 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso Hint.Contains(t(i + 2).Text) Then
                i = Sql.Close(t, i + 1) + 1 : Continue While
            End If
            If i > 0 AndAlso t(i).IsOp("(") AndAlso i + 2 < t.Count AndAlso t(i - 1).IsName AndAlso Hint.Contains(t(i + 1).Text) AndAlso t(i + 2).IsOp(")") AndAlso t(i + 1).Text.ToUpperInvariant() <> "INDEX" Then
                i += 3 : Continue While
            End If
            o.Add(t(i)) : i += 1
        End While
        Return o
    End Function

    ' ---- + on strings becomes || ----
    Private Class Unit
        Public Toks As New List(Of Tok)
        Public Kind As String
        Public Fn As String
        Public Inner As List(Of Tok)
    End Class

    Private Function Units(t As List(Of Tok), a As Integer, b As Integer, ctx As TxCtx) As List(Of Unit)
        Dim res As New List(Of Unit)
        Dim i = a
        While i < b
            Dim x = t(i)
            Dim u As New Unit
            If x.IsOp("(") Then
                Dim c = Math.Min(Sql.Close(t, i), b - 1)
                u.Kind = "grp" : u.Inner = Concat(t, i + 1, c, ctx)
                u.Toks.Add(x) : u.Toks.AddRange(u.Inner) : u.Toks.Add(t(c))
                i = c + 1
            ElseIf x.IsW("CASE") Then
                Dim d = 0, e = i
                For e = i To b - 1
                    If t(e).IsW("CASE") Then d += 1
                    If t(e).IsW("END") Then d -= 1 : If d = 0 Then Exit For
                Next
                e = Math.Min(e, b - 1)
                u.Kind = "case" : u.Toks.Add(x) : u.Toks.AddRange(Concat(t, i + 1, e, ctx)) : u.Toks.Add(t(e))
                i = e + 1
            ElseIf x.Kind = TK.Word AndAlso i + 1 < b AndAlso t(i + 1).IsOp("(") AndAlso (x.IsName OrElse x.IsW("LEFT", "RIGHT")) Then
                Dim c = Math.Min(Sql.Close(t, i + 1), b - 1)
                u.Kind = "fn" : u.Fn = x.U : u.Inner = Concat(t, i + 2, c, ctx)
                u.Toks.Add(x) : u.Toks.Add(t(i + 1)) : u.Toks.AddRange(u.Inner) : u.Toks.Add(t(c))
                i = c + 1
            ElseIf x.IsName Then
                Dim j = i + 1
                u.Toks.Add(x)
                While j + 1 < b AndAlso t(j).IsOp(".") AndAlso (t(j + 1).Kind = TK.Word OrElse t(j + 1).Kind = TK.QIdent)
                    u.Toks.Add(t(j)) : u.Toks.Add(t(j + 1)) : j += 2
                End While
                u.Kind = "name" : i = j
            Else
                u.Toks.Add(x)
                u.Kind = If(x.Kind = TK.Str, "str", If(x.Kind = TK.Num, "num", If(x.Kind = TK.Param, "param", If(x.Kind = TK.Blob, "num", If(x.IsW("NULL"), "null", "op")))))
                i += 1
            End If
            res.Add(u)
        End While
        Return res
    End Function

    Private Function Primary(u As Unit) As Boolean
        Return u.Kind <> "op"
    End Function

    Private Function Operand(us As List(Of Unit), k As Integer) As Integer
        If k >= us.Count OrElse Not Primary(us(k)) Then Return -1
        Dim j = k + 1
        While j + 1 < us.Count AndAlso us(j).Kind = "op" AndAlso (us(j).Toks(0).IsOp("*") OrElse us(j).Toks(0).IsOp("/") OrElse us(j).Toks(0).IsOp("%")) AndAlso Primary(us(j + 1))
            j += 2
        End While
        Return j
    End Function

    Public Function Family(type As String) As String
        Dim b = Funcs.TypeBase(type)
        If b = "" Then Return ""
        If b.Contains("char") OrElse b.Contains("text") OrElse b = "sysname" OrElse b = "uniqueidentifier" OrElse b = "xml" Then Return "s"
        If b.Contains("date") OrElse b = "time" Then Return "d"
        If b.Contains("binary") OrElse b = "image" OrElse b = "blob" Then Return "b"
        If b = "bit" Then Return "bit"
        If b.Contains("int") Then Return "i"
        If b = "decimal" OrElse b = "numeric" OrElse b.Contains("money") Then Return "m"
        If b = "float" OrElse b = "real" OrElse b = "double" Then Return "f"
        Return ""
    End Function

    ' s = string, n = number, w = string parameter, "" = unknown
    Private Function Classify(us As List(Of Unit), a As Integer, b As Integer, ctx As TxCtx) As String
        If b - a <> 1 Then Return "n"
        Dim u = us(a)
        Select Case u.Kind
            Case "str" : Return "s"
            Case "num" : Return "n"
            Case "null" : Return ""
            Case "param"
                Dim v As Object = Nothing
                If ctx.Params IsNot Nothing AndAlso ctx.Params.TryGetValue(u.Toks(0).Text, v) Then
                    If TypeOf v Is String Then Return "w"
                    If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
                    Return "n"
                End If
                Return ""
            Case "name"
                Dim f = Family(ctx.Db.ColumnType(u.Toks(u.Toks.Count - 1).Text, ctx.Tables))
                Return If(f = "s", "s", If(f = "", "", "n"))
            Case "grp"
                Return ClassifyList(u.Inner, ctx)
            Case "fn"
                If u.Fn = "CAST" OrElse u.Fn = "CONVERT" OrElse u.Fn = "TRY_CAST" OrElse u.Fn = "TRY_CONVERT" Then
                    Dim typ = If(u.Fn.EndsWith("CAST"), u.Inner.SkipWhile(Function(x) Not x.IsW("AS")).Skip(1), u.Inner.TakeWhile(Function(x) Not x.IsOp(",")))
                    Return If(Family(String.Join("", typ.Select(Function(x) x.Text))) = "s", "s", "n")
                End If
                If StrFns.Contains(u.Fn) Then Return "s"
                If {"ISNULL", "COALESCE", "NULLIF", "MAX", "MIN", "IIF"}.Contains(u.Fn) Then
                    Dim first = Sql.SplitTop(u.Inner)
                    If first.Count > 0 Then Return ClassifyList(first(If(u.Fn = "IIF" AndAlso first.Count > 1, 1, 0)), ctx)
                    Return ""
                End If
                Return "n"
        End Select
        Return ""
    End Function

    Private Function ClassifyList(t As List(Of Tok), ctx As TxCtx) As String
        If t.Any(Function(x) x.IsOp("||")) Then Return "s"
        Dim us = Units(t, 0, t.Count, ctx)
        If us.Count = 1 Then Return Classify(us, 0, 1, ctx)
        Return ""
    End Function

    Private Function Concat(t As List(Of Tok), a As Integer, b As Integer, ctx As TxCtx) As List(Of Tok)
        Dim us = Units(t, a, b, ctx)
        Dim o As New List(Of Tok)
        Dim k = 0
        While k < us.Count
            Dim ops As New List(Of Integer()) ' operand ranges
            Dim e = Operand(us, k)
            If e > 0 Then
                ops.Add({k, e})
                While e < us.Count AndAlso us(e).Kind = "op" AndAlso us(e).Toks(0).IsOp("+")
                    Dim e2 = Operand(us, e + 1)
                    If e2 < 0 Then Exit While
                    ops.Add({e + 1, e2}) : e = e2
                End While
            End If
            If ops.Count >= 2 Then
                Dim cls = ops.Select(Function(r) Classify(us, r(0), r(1), ctx)).ToList()
                Dim isStr = cls.Contains("s") OrElse (Not cls.Contains("n") AndAlso cls.Contains("w"))
                For q = 0 To ops.Count - 1
                    If q > 0 Then o.Add(New Tok(TK.Op, If(isStr, "||", "+")))
                    Dim wrap = isStr AndAlso ops(q)(1) - ops(q)(0) > 1
                    If wrap Then o.Add(New Tok(TK.Op, "("))
                    For m = ops(q)(0) To ops(q)(1) - 1 : o.AddRange(us(m).Toks) : Next
                    If wrap Then o.Add(New Tok(TK.Op, ")"))
                Next
                k = ops(ops.Count - 1)(1)
            Else
                o.AddRange(us(k).Toks) : k += 1
            End If
        End While
        Return o
    End Function

    ' ---- functions, TOP, literals ----
    Private Function W(s As String) As Tok
        Return New Tok(TK.Word, s)
    End Function
    Private Function P(s As String) As Tok
        Return New Tok(TK.Op, s)
    End Function

    Public Function TypeText(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each x In t
            If x.Kind = TK.QIdent OrElse x.Kind = TK.Word Then
                If sb.Length > 0 AndAlso Char.IsLetterOrDigit(sb(sb.Length - 1)) Then sb.Append(" "c)
                sb.Append(x.Text.ToLowerInvariant())
            Else
                sb.Append(x.Text)
            End If
        Next
        Return sb.ToString()
    End Function

    Public Function CastTo(expr As List(Of Tok), type As String) As List(Of Tok)
        Dim b = Funcs.TypeBase(type), a = Funcs.TypeArgs(type)
        Dim f As String = Nothing
        Dim extra As List(Of Tok) = Nothing
        Select Case Family(type)
            Case "s" : f = "tsql_str"
            Case "i" : f = "tsql_toint"
            Case "m"
                f = "tsql_todec"
                extra = New List(Of Tok) From {P(","), New Tok(TK.Num, If(b.Contains("money"), "4", If(a.Length > 1, a(1).ToString(), "0")))}
            Case "f" : f = "tsql_tonum"
            Case "bit" : f = "tsql_bit"
            Case "d" : f = If(b = "date", "tsql_date", "tsql_datetime")
        End Select
        If f Is Nothing Then Return expr
        Dim o As New List(Of Tok) From {W(f), P("(")}
        o.AddRange(expr)
        If extra IsNot Nothing Then o.AddRange(extra)
        o.Add(P(")"))
        If f = "tsql_str" AndAlso a.Length > 0 AndAlso a(0) > 0 Then
            o.InsertRange(0, {W("tsql_left"), P("(")})
            o.AddRange({P(","), New Tok(TK.Num, a(0).ToString()), P(")")})
        End If
        Return o
    End Function

    Private Function Sub1(t As List(Of Tok), a As Integer, b As Integer, ctx As TxCtx) As List(Of Tok)
        Return Rewrite(t, a, b, ctx)
    End Function

    Public Function Rewrite(t As List(Of Tok), a As Integer, b As Integer, ctx As TxCtx) As List(Of Tok)
        Dim o As New List(Of Tok)
        Dim limit As List(Of Tok) = Nothing
        Dim i = a
        While i < b
            Dim x = t(i)
            If x.IsOp("(") Then
                Dim c = Math.Min(Sql.Close(t, i), b - 1)
                o.Add(x) : o.AddRange(Rewrite(t, i + 1, c, ctx)) : o.Add(P(")"))
                i = c + 1 : Continue While
            End If
            If x.IsW("SELECT") Then
                o.Add(x) : i += 1
                If i < b AndAlso t(i).IsW("DISTINCT", "ALL") Then o.Add(t(i)) : i += 1
                If i < b AndAlso t(i).IsW("TOP") Then
                    i += 1
                    Dim lim As List(Of Tok)
                    If t(i).IsOp("(") Then
                        Dim c = Sql.Close(t, i)
                        lim = New List(Of Tok) From {P("(")}
                        lim.AddRange(Rewrite(t, i + 1, c, ctx)) : lim.Add(P(")"))
                        i = c + 1
                    Else
                        lim = New List(Of Tok) From {t(i)} : i += 1
                    End If
                    If i < b AndAlso t(i).IsW("PERCENT") Then i += 1 : lim = Nothing
                    If i + 1 < b AndAlso t(i).IsW("WITH") AndAlso t(i + 1).IsW("TIES") Then i += 2
                    limit = lim
                End If
                Continue While
            End If
            If x.Kind = TK.Word AndAlso i + 1 < b AndAlso t(i + 1).IsOp("(") AndAlso (x.IsName OrElse x.IsW("LEFT", "RIGHT")) Then
                i = Func(t, i, b, o, ctx) : Continue While
            End If
            Select Case x.Kind
                Case TK.Str
                    Dim d As DateTime
                    If (x.Text.Equals("TRUE", StringComparison.OrdinalIgnoreCase) OrElse x.Text.Equals("FALSE", StringComparison.OrdinalIgnoreCase)) AndAlso
                       i >= 2 AndAlso (t(i - 1).IsOp("=") OrElse t(i - 1).IsOp("<>")) AndAlso t(i - 2).IsName AndAlso Family(ctx.Db.ColumnType(t(i - 2).Text, ctx.Tables)) = "bit" Then
                        ' a bit column compared with 'TRUE'/'FALSE' compares with 1/0
                        o.Add(New Tok(TK.Num, If(x.Text.Equals("TRUE", StringComparison.OrdinalIgnoreCase), "1", "0")))
                    ElseIf IntCallCompared(t, i) AndAlso Long.TryParse(x.Text.Trim(), Nothing) Then
                        ' an int function compared with a number in quotes: SQL Server converts the text to int
                        o.Add(New Tok(TK.Num, x.Text.Trim()))
                    Else
                        o.Add(If(Funcs.TryDateLiteral(x.Text, d), New Tok(TK.Str, Funcs.Canon(d)), x))
                    End If
                Case TK.Param
                    Select Case x.Text.ToUpperInvariant()
                        Case "@@ROWCOUNT" : o.AddRange({W("changes"), P("("), P(")")})
                        Case "@@IDENTITY" : o.AddRange({W("last_insert_rowid"), P("("), P(")")})
                        Case "@@TRANCOUNT", "@@ERROR", "@@NESTLEVEL" : o.Add(New Tok(TK.Num, "0"))
                        Case Else
                            Dim v As Object = Nothing
                            If IntCallCompared(t, i) AndAlso ctx.Params IsNot Nothing AndAlso ctx.Params.TryGetValue(x.Text, v) AndAlso TypeOf v Is String Then
                                ' a text parameter compared with an int function: SQL Server converts the text to int
                                If Not Long.TryParse(CStr(v).Trim(), Nothing) Then Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & CStr(v) & "' to data type int.")
                                o.AddRange({W("CAST"), P("("), x, W("AS"), W("INTEGER"), P(")")})
                            Else
                                o.Add(x)
                            End If
                    End Select
                Case Else
                    If x.IsW("CURRENT_TIMESTAMP") Then
                        o.AddRange({W("tsql_getdate"), P("("), P(")")})
                    ElseIf x.IsW("CURRENT_USER", "SYSTEM_USER", "SESSION_USER") Then
                        o.Add(New Tok(TK.Str, If(x.IsW("SYSTEM_USER"), "sa", "dbo")))
                    ElseIf x.IsW("COLLATE") Then
                        i += 1
                    ElseIf x.IsOp("!<") Then
                        o.Add(P(">="))
                    ElseIf x.IsOp("!>") Then
                        o.Add(P("<="))
                    ElseIf x.Kind = TK.Word AndAlso SqliteReserved.Contains(x.Text) AndAlso x.U <> "ROWID" Then
                        o.Add(New Tok(TK.QIdent, x.Text))
                    Else
                        o.Add(x)
                    End If
            End Select
            i += 1
        End While
        If limit IsNot Nothing Then o.Add(W("LIMIT")) : o.AddRange(limit)
        Return o
    End Function

    ' True when t(i) comes right after a comparison whose left side is a call of a function that
    ' returns int, as in day(waktu)='14' or YEAR(TglFaktur) = @Tahun.
    Private Function IntCallCompared(t As List(Of Tok), i As Integer) As Boolean
        If i < 3 OrElse Not t(i - 2).IsOp(")") Then Return False
        If Not {"=", "<>", "!=", "<", ">", "<=", ">="}.Any(Function(op) t(i - 1).IsOp(op)) Then Return False
        Dim d = 0, k = i - 2
        For k = i - 2 To 1 Step -1
            If t(k).IsOp(")") Then d += 1
            If t(k).IsOp("(") Then d -= 1 : If d = 0 Then Exit For
        Next
        Return k >= 1 AndAlso t(k - 1).IsW("DAY", "MONTH", "YEAR", "DATEPART", "DATEDIFF", "LEN", "DATALENGTH", "CHARINDEX", "PATINDEX", "COUNT")
    End Function

    Private Function Func(t As List(Of Tok), i As Integer, b As Integer, o As List(Of Tok), ctx As TxCtx) As Integer
        Dim name = t(i).U
        Dim c = Math.Min(Sql.Close(t, i + 1), b - 1)
        Dim inner = t.GetRange(i + 2, c - i - 2)
        Dim args = Sql.SplitTop(inner)
        Dim RA = Function(k As Integer) As List(Of Tok)
                     Return Rewrite(args(k), 0, args(k).Count, ctx)
                 End Function
        Dim Call1 = Sub(fname As String, parts As IEnumerable(Of List(Of Tok)))
                        o.Add(W(fname)) : o.Add(P("("))
                        Dim first = True
                        For Each part In parts
                            If Not first Then o.Add(P(","))
                            o.AddRange(part) : first = False
                        Next
                        o.Add(P(")"))
                    End Sub
        Select Case name
            Case "CAST", "TRY_CAST"
                Dim asAt = Sql.FindTop(inner, 0, "AS")
                If asAt < 0 Then Exit Select
                o.AddRange(CastTo(Rewrite(inner, 0, asAt, ctx), TypeText(inner.Skip(asAt + 1))))
                Return c + 1
            Case "CONVERT", "TRY_CONVERT"
                If args.Count < 2 Then Exit Select
                Dim typ = TypeText(args(0))
                If args.Count > 2 AndAlso Family(typ) = "s" Then
                    Dim conv As New List(Of Tok)
                    Call1("tsql_convert_text", {RA(1), RA(2)})
                    Return c + 1
                End If
                o.AddRange(CastTo(RA(1), typ))
                Return c + 1
            Case "OBJECT_ID"
                o.AddRange(Toks("(SELECT tsql_objid(name) FROM main.sqlite_master WHERE name = tsql_objname("))
                o.AddRange(RA(0))
                o.AddRange(Toks(") COLLATE NOCASE AND type IN ('table','view','trigger')"))
                If args.Count > 1 Then
                    o.AddRange(Toks("AND tsql_objtype(type) = upper(trim(")) : o.AddRange(RA(1)) : o.AddRange(Toks("))"))
                End If
                o.Add(P(")"))
                Return c + 1
            Case "OBJECT_NAME"
                o.AddRange(Toks("(SELECT name FROM main.sqlite_master WHERE tsql_objid(name) = ")) : o.AddRange(RA(0)) : o.Add(P(")"))
                Return c + 1
            Case "COL_LENGTH"
                o.AddRange(Toks("(SELECT tsql_collen(type) FROM pragma_table_info(tsql_objname(")) : o.AddRange(RA(0))
                o.AddRange(Toks(")) WHERE name = ")) : o.AddRange(RA(1)) : o.AddRange(Toks("COLLATE NOCASE)"))
                Return c + 1
            Case "IDENT_CURRENT"
                o.AddRange(Toks("(SELECT seq FROM sqlite_sequence WHERE name = tsql_objname(")) : o.AddRange(RA(0)) : o.AddRange(Toks(") COLLATE NOCASE)"))
                Return c + 1
            Case "DB_ID"
                If inner.Count = 0 Then o.Add(New Tok(TK.Num, "5")) : Return c + 1
                o.AddRange(Toks("(SELECT database_id FROM")) : o.AddRange(DatabasesQuery()) : o.AddRange(Toks("WHERE name = "))
                o.AddRange(RA(0)) : o.AddRange(Toks("COLLATE NOCASE)"))
                Return c + 1
            Case "PI" : o.Add(New Tok(TK.Num, "3.141592653589793")) : Return c + 1
            Case "RAND" : o.AddRange(Toks("(abs(random() % 1000000) / 1000000.0)")) : Return c + 1
            Case "DATEPART", "DATENAME", "DATEADD", "DATEDIFF"
                Dim parts As New List(Of List(Of Tok)) From {New List(Of Tok) From {New Tok(TK.Str, String.Join("", args(0).Select(Function(x) x.Text)).ToLowerInvariant())}}
                For k = 1 To args.Count - 1 : parts.Add(RA(k)) : Next
                Call1("tsql_" & name.ToLowerInvariant(), parts)
                Return c + 1
        End Select
        Dim fn As String = Nothing
        If Not Renames.TryGetValue(name, fn) Then fn = t(i).Text
        Dim ps As New List(Of List(Of Tok))
        If inner.Count > 0 Then
            For k = 0 To args.Count - 1 : ps.Add(RA(k)) : Next
        End If
        Call1(fn, ps)
        Return c + 1
    End Function
End Module
