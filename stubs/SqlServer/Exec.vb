' Stand-in for Microsoft SQL Server: runs T-SQL batches against the SQLite database of a session and
' types the results as SQL Server would (declared column types first).
Imports System.Text.RegularExpressions

Public Enum OutKind
    Rows
    Count
    Err
    EnvDb
End Enum

Public Enum SqlKind
    Int
    BigInt
    Float
    Dec
    Bit
    DateTime
    NVarChar
    VarBinary
End Enum

Public Class ColInfo
    Public Name As String
    Public Kind As SqlKind
    Public MaxLen As Integer = 4000
    Public Prec As Byte = 18
    Public Scale As Byte
    Public Identity As Boolean
End Class

Public Class ResultSet
    Public Cols As New List(Of ColInfo)
    Public Rows As New List(Of Object())
End Class

Public Class OutItem
    Public Kind As OutKind
    Public Result As ResultSet
    Public Number As Long
    Public Message As String
    Public Message2 As String
End Class

Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Public Class SelItem
    Public HasAlias As Boolean
    Public Simple As Boolean
    Public TypeHint As String
    Public Toks As List(Of Tok)
End Class

Partial Public Class Executor
    Private _db As Db
    Private _fmtOnly As Boolean
    Private _noCount As Boolean
    Private _bulkTable As String
    Private _bulkCols As List(Of String)
    Private _params As Dictionary(Of String, Object)
    Private _outs As List(Of OutItem)
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Sub New(db As Db)
        _db = db
    End Sub

    Public Sub Reset(loginDb As String)
        Transaction(TranRollback)
        _db = Dbs.GetDb(loginDb, True)
        _fmtOnly = False : _noCount = False
    End Sub

    ' A transaction SqlClient begins (a TDS transaction manager request: 5 begin, 7 commit, 8 rollback) is a
    ' savepoint on the database's connection: a commit releases it, a rollback undoes what was written since.
    Private _tranDb As Db
    Public Const TranBegin As Integer = 5, TranCommit As Integer = 7, TranRollback As Integer = 8

    Public Sub Transaction(request As Integer)
        Dim db = If(_tranDb, _db)
        If db Is Nothing OrElse (request = TranBegin) <> (_tranDb Is Nothing) Then Return
        SyncLock db.Lock
            Using c = db.Conn.CreateCommand()
                Select Case request
                    Case TranBegin : c.CommandText = "SAVEPOINT tsql_tran" : _tranDb = db
                    Case TranCommit : c.CommandText = "RELEASE tsql_tran" : _tranDb = Nothing
                    Case TranRollback : c.CommandText = "ROLLBACK TO tsql_tran; RELEASE tsql_tran" : _tranDb = Nothing
                    Case Else : Return
                End Select
                c.ExecuteNonQuery()
            End Using
        End SyncLock
    End Sub

    ' A transaction of its own for a write of many rows, or none inside a session's transaction: SQLite does not
    ' nest BEGIN.
    Private Function OwnTx() As SqliteTransaction
        Return If(SQLitePCL.raw.sqlite3_get_autocommit(_db.Conn.Handle) = 0, Nothing, _db.Conn.BeginTransaction())
    End Function

    Private Function Ctx(t As List(Of Tok)) As TxCtx
        Dim c As New TxCtx With {.Db = _db, .Params = _params}
        For Each x In t
            If x.IsName AndAlso _db.Table(x.Text) IsNot Nothing AndAlso Not c.Tables.Contains(x.Text, StringComparer.OrdinalIgnoreCase) Then c.Tables.Add(x.Text)
        Next
        Return c
    End Function

    Public Function Run(sqlText As String, params As Dictionary(Of String, Object)) As List(Of OutItem)
        _outs = New List(Of OutItem)
        _params = If(params, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
        _fmtOnly = False
        Try
            If _db.FilePath IsNot Nothing AndAlso Not File.Exists(_db.FilePath) Then _db = Dbs.GetDb(_db.Name, True)
            SyncLock _db.Lock
                _db.CheckSchema()
            End SyncLock
            For Each s In Sql.ParseBatch(Sql.Tokenize(sqlText))
                Exec(s)
            Next
        Catch ex As SqlError
            _outs.Add(New OutItem With {.Kind = OutKind.Err, .Number = ex.Number, .Message = ex.Message})
        Catch ex As SqliteException
            _outs.Add(MapError(ex.Message))
        Catch ex As Exception
            _outs.Add(New OutItem With {.Kind = OutKind.Err, .Number = 50000, .Message = ex.Message})
        End Try
        Dim er = _outs.FirstOrDefault(Function(o) o.Kind = OutKind.Err)
        If er IsNot Nothing Then Console.Error.WriteLine("[" & _db.Name & "] Msg " & er.Number & ": " & er.Message & vbLf & "   sql: " & Left(sqlText.Replace(vbCr, " ").Replace(vbLf, " "), 600))
        Return _outs
    End Function

    Private Sub Exec(s As Stmt)
        Select Case s.Kind
            Case "IF"
                If EvalBool(s.Toks) Then
                    Exec(s.ThenS)
                ElseIf s.ElseS IsNot Nothing Then
                    Exec(s.ElseS)
                End If
            Case "BLOCK"
                For Each c In s.Body : Exec(c) : Next
            Case Else
                If s.Toks.Count = 0 Then Return
                Dim lk = _db.Lock
                SyncLock lk
                    Simple(s.Toks)
                End SyncLock
        End Select
    End Sub

    Private Function EvalBool(cond As List(Of Tok)) As Boolean
        SyncLock _db.Lock
            Dim sqlText = "SELECT CASE WHEN (" & Translate.TxS(cond, Ctx(cond)) & ") THEN 1 ELSE 0 END"
            Using c = Cmd(sqlText)
                Return CLng(c.ExecuteScalar()) = 1
            End Using
        End SyncLock
    End Function

    Private Sub Simple(t As List(Of Tok))
        Select Case t(0).U
            Case "SELECT", "WITH" : SelectStmt(t)
            Case "INSERT"
                If t.Count > 1 AndAlso t(1).IsW("BULK") Then InsertBulk(t) Else Insert(t)
            Case "UPDATE" : Update(t)
            Case "DELETE" : Delete(t)
            Case "CREATE" : Create(t)
            Case "ALTER" : Alter(t)
            Case "DROP" : Drop(t)
            Case "TRUNCATE"
                Dim after As Integer
                Dim name = Translate.ObjName(Translate.NameParts(t, 2, after))
                NonQuery("DELETE FROM " & Q(name), False)
                Try
                    NonQuery("DELETE FROM sqlite_sequence WHERE name = " & Lit(name), False)
                Catch ex As SqliteException
                End Try
            Case "USE" : UseDb(t(1).Text)
            Case "BACKUP" : Backup(t)
            Case "RESTORE" : Restore(t)
            Case "SET" : SetStmt(t)
            Case "EXEC", "EXECUTE" : ExecProc(t)
            Case "BULK" : BulkInsertFile(t)
            Case "BEGIN", "COMMIT", "ROLLBACK", "PRINT", "GO", "GRANT", "DENY", "RETURN", "END", "ELSE", "CHECKPOINT", "DBCC"
            Case Else
                Throw New SqlError(102, "Incorrect syntax near '" & t(0).Text & "'.")
        End Select
    End Sub

    ' ---------- helpers ----------
    Public Shared Function Q(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
    Public Shared Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Public Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is String Then
            Dim d As DateTime
            If Funcs.TryDateLiteral(CStr(v), d) Then Return Funcs.Canon(d)
            Return v
        End If
        If TypeOf v Is DateTime Then Return Funcs.Canon(CDate(v))
        If TypeOf v Is DateTimeOffset Then Return Funcs.Canon(CType(v, DateTimeOffset).DateTime)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Byte() OrElse TypeOf v Is Long OrElse TypeOf v Is Double Then Return v
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger Then Return CLng(v)
        Return v.ToString()
    End Function

    ' --trace: every SQLite statement goes to the log.
    Public Shared Trace As Boolean

    Private Function Cmd(sqlText As String) As SqliteCommand
        If Trace Then Console.Error.WriteLine("[" & _db.Name & "] sqlite: " & sqlText)
        Dim c = _db.Conn.CreateCommand()
        c.CommandText = sqlText
        c.CommandTimeout = 120
        Dim seen As New HashSet(Of String)
        For Each x In Sql.Tokenize(sqlText)
            If x.Kind <> TK.Param OrElse x.Text.StartsWith("@@") OrElse Not seen.Add(x.Text) Then Continue For
            Dim v As Object = Nothing
            If Not _params.TryGetValue(x.Text, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & x.Text & """.")
            c.Parameters.AddWithValue(x.Text, ToSqlite(v))
        Next
        Return c
    End Function

    Private Function NonQuery(sqlText As String, Optional report As Boolean = True) As Integer
        If _capture IsNot Nothing Then _capture.Add(sqlText) : Return 0
        Using c = Cmd(sqlText)
            Dim n = c.ExecuteNonQuery()
            If report AndAlso Not _noCount Then _outs.Add(New OutItem With {.Kind = OutKind.Count, .Number = n})
            Return n
        End Using
    End Function

    Public Shared Function MapError(msg As String) As OutItem
        Dim m = Regex.Match(msg, "SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Dim s = If(m.Success, m.Groups(1).Value, msg)
        Dim num = 50000, text = s
        Dim Nm = Function(x As String) x.Trim(""""c, "'"c, "`"c).Replace("main.", "")
        m = Regex.Match(s, "^no such table: (.+)$")
        If m.Success Then num = 208 : text = "Invalid object name '" & Nm(m.Groups(1).Value) & "'."
        m = Regex.Match(s, "^no such column: (.+)$")
        If m.Success Then num = 207 : text = "Invalid column name '" & Nm(m.Groups(1).Value).Split("."c).Last() & "'."
        m = Regex.Match(s, "^(?:table|view|trigger) (.+) already exists$")
        If m.Success Then num = 2714 : text = "There is already an object named '" & Nm(m.Groups(1).Value) & "' in the database."
        m = Regex.Match(s, "^index (.+) already exists$")
        If m.Success Then num = 1913 : text = "The operation failed because an index or statistics with name '" & Nm(m.Groups(1).Value) & "' already exists on the table."
        m = Regex.Match(s, "^duplicate column name: (.+)$")
        If m.Success Then num = 2705 : text = "Column names in each table must be unique. Column name '" & Nm(m.Groups(1).Value) & "' is specified more than once."
        m = Regex.Match(s, "^UNIQUE constraint failed: ([^.]+)\.")
        If m.Success Then num = 2627 : text = "Violation of PRIMARY KEY constraint 'PK_" & Nm(m.Groups(1).Value) & "'. Cannot insert duplicate key in object 'dbo." & Nm(m.Groups(1).Value) & "'."
        m = Regex.Match(s, "^NOT NULL constraint failed: ([^.]+)\.(.+)$")
        If m.Success Then num = 515 : text = "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table 'dbo." & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails."
        If Regex.IsMatch(s, "has \d+ columns but \d+ values were supplied|\d+ values for \d+ columns") Then num = 213 : text = "Column name or number of supplied values does not match table definition."
        m = Regex.Match(s, "^near ""(.*)"": syntax error$")
        If m.Success Then num = 102 : text = "Incorrect syntax near '" & m.Groups(1).Value & "'."
        m = Regex.Match(s, "^no such function: (.+)$")
        If m.Success Then num = 195 : text = "'" & m.Groups(1).Value & "' is not a recognized built-in function name."
        m = Regex.Match(s, "^ambiguous column name: (.+)$")
        If m.Success Then num = 209 : text = "Ambiguous column name '" & Nm(m.Groups(1).Value).Split("."c).Last() & "'."
        m = Regex.Match(s, "^table (.+) has no column named (.+)$")
        If m.Success Then num = 207 : text = "Invalid column name '" & Nm(m.Groups(2).Value) & "'."
        m = Regex.Match(s, "^cannot modify (.+) because it is a view$")
        If m.Success Then num = 4405 : text = "View or function '" & Nm(m.Groups(1).Value) & "' is not updatable because the modification affects multiple base tables."
        If s.Contains("database is locked") Then num = 1222 : text = "Lock request time out period exceeded."
        Return New OutItem With {.Kind = OutKind.Err, .Number = num, .Message = text}
    End Function

    ' ---------- queries and result typing ----------
    Friend Shared Function SelItems(t As List(Of Tok)) As List(Of SelItem)
        Dim s = 0
        If Not t(0).IsW("SELECT") Then Return Nothing
        s = 1
        If s < t.Count AndAlso t(s).IsW("DISTINCT", "ALL") Then s += 1
        If s < t.Count AndAlso t(s).IsW("TOP") Then
            s += 1
            s = If(t(s).IsOp("("), Sql.Close(t, s) + 1, s + 1)
            If s < t.Count AndAlso t(s).IsW("PERCENT") Then s += 1
            If s + 1 < t.Count AndAlso t(s).IsW("WITH") AndAlso t(s + 1).IsW("TIES") Then s += 2
        End If
        Dim e = Sql.FindTop(t, s, "FROM", "INTO", "WHERE", "GROUP", "ORDER", "UNION", "HAVING", "EXCEPT", "INTERSECT")
        If e < 0 Then e = t.Count
        Dim res As New List(Of SelItem)
        For Each it In Sql.SplitTop(t.GetRange(s, e - s))
            If it.Count = 0 Then Return Nothing
            If it(it.Count - 1).IsOp("*") Then Return Nothing
            Dim si As New SelItem
            Dim n = it.Count
            If n >= 2 AndAlso (it(n - 1).IsName OrElse it(n - 1).Kind = TK.Str) AndAlso Not it(n - 2).IsOp(".") AndAlso
               (it(n - 2).IsW("AS") OrElse Not (it(n - 2).Kind = TK.Op AndAlso Not it(n - 2).IsOp(")"))) Then
                si.HasAlias = True
                it = it.GetRange(0, n - If(it(n - 2).IsW("AS"), 2, 1))
            ElseIf n >= 3 AndAlso it(0).IsName AndAlso it(1).IsOp("=") Then
                si.HasAlias = True
                it = it.GetRange(2, n - 2)
            End If
            ' a column in parentheses keeps its name, as in SQL Server: SELECT (NPWP) FROM System
            Dim bare = it
            While bare.Count > 2 AndAlso bare(0).IsOp("(") AndAlso Sql.Close(bare, 0) = bare.Count - 1
                bare = bare.GetRange(1, bare.Count - 2)
            End While
            si.Simple = bare.Count > 0 AndAlso Enumerable.Range(0, bare.Count).All(Function(k) If(k Mod 2 = 0, bare(k).IsName, bare(k).IsOp(".")))
            If it.Count > 3 AndAlso it(0).IsW("CAST", "CONVERT", "TRY_CAST", "TRY_CONVERT") AndAlso it(1).IsOp("(") Then
                Dim inner = it.GetRange(2, Sql.Close(it, 1) - 2)
                If it(0).U.EndsWith("CAST") Then
                    Dim a = Sql.FindTop(inner, 0, "AS")
                    If a >= 0 Then si.TypeHint = Translate.TypeText(inner.Skip(a + 1))
                Else
                    si.TypeHint = Translate.TypeText(Sql.SplitTop(inner)(0))
                End If
            End If
            si.Toks = it
            res.Add(si)
        Next
        Return res
    End Function

    ' Family and declared type that a select item's expression suggests.
    Friend Shared Function ItemType(si As SelItem, ctx As TxCtx) As String
        If si.TypeHint IsNot Nothing Then Return si.TypeHint
        Dim t = si.Toks
        ' (a stored view holds them translated: tsql_year, ifnull)
        If t.Count > 1 AndAlso t(0).IsW("COUNT", "COUNT_BIG", "LEN", "CHARINDEX", "YEAR", "MONTH", "DAY", "DATEPART", "DATEDIFF", "DATALENGTH", "ROW_NUMBER",
            "TSQL_LEN", "TSQL_CHARINDEX", "TSQL_YEAR", "TSQL_MONTH", "TSQL_DAY", "TSQL_DATALENGTH") Then Return "int"
        ' ISNULL and COALESCE have their first argument's type; a quoted literal is text, a number int or numeric
        If t.Count > 3 AndAlso t(0).IsW("ISNULL", "IFNULL", "COALESCE") AndAlso t(1).IsOp("(") AndAlso Sql.Close(t, 1) = t.Count - 1 Then
            Dim first = ItemType(New SelItem With {.Toks = Sql.SplitTop(t.GetRange(2, t.Count - 3))(0)}, ctx)
            If first IsNot Nothing Then Return first
        End If
        If t.Count = 1 AndAlso t(0).Kind = TK.Str Then Return "varchar"
        If t.Count = 1 AndAlso t(0).Kind = TK.Num Then Return If(t(0).Text.Contains("."c), "numeric(38," & (t(0).Text.Length - t(0).Text.IndexOf("."c) - 1) & ")", "int")
        Dim best As String = Nothing, bestRank = 0
        For k = 0 To t.Count - 1
            If Not t(k).IsName OrElse (k + 1 < t.Count AndAlso (t(k + 1).IsOp("(") OrElse t(k + 1).IsOp("."))) Then Continue For
            Dim ty = ctx.Db.ColumnType(t(k).Text, ctx.Tables)
            If ty Is Nothing Then Continue For
            Dim r = Array.IndexOf({"", "s", "bit", "i", "d", "f", "m"}, Translate.Family(ty))
            If r > bestRank Then bestRank = r : best = ty
        Next
        Return best
    End Function

    Private Function Query(sqlText As String, items As List(Of SelItem), ctx As TxCtx) As ResultSet
        Dim names As New List(Of String), decl As New List(Of String), ident As New List(Of Boolean)
        Dim rows As New List(Of Object())
        Using c = Cmd(sqlText)
            Using r = c.ExecuteReader()
                ' SQLite's declared type of a column loses its size, so the full type comes from the
                ' column's base table in the schema
                Dim schema As DataTable = Nothing
                Try
                    schema = r.GetSchemaTable()
                Catch ex As Exception
                End Try
                For i = 0 To r.FieldCount - 1
                    names.Add(r.GetName(i))
                    Dim d As String = Nothing
                    Dim isId = False
                    If schema IsNot Nothing AndAlso i < schema.Rows.Count Then
                        Dim bt = TryCast(schema.Rows(i)("BaseTableName"), String), bc = TryCast(schema.Rows(i)("BaseColumnName"), String)
                        Dim ti = If(String.IsNullOrEmpty(bt), Nothing, _db.Table(bt))
                        Dim cd = If(ti Is Nothing OrElse String.IsNullOrEmpty(bc), Nothing, ti.Col(bc))
                        If cd IsNot Nothing Then
                            d = cd.Type
                            isId = cd.Name.Equals(ti.Identity, StringComparison.OrdinalIgnoreCase)
                            If isId Then d = "int"
                        End If
                    End If
                    If d Is Nothing Then
                        Try
                            d = r.GetDataTypeName(i)
                        Catch ex As Exception
                        End Try
                    End If
                    If d Is Nothing OrElse {"INTEGER", "REAL", "TEXT", "BLOB", "NUMERIC", ""}.Contains(d) Then d = Nothing
                    decl.Add(d) : ident.Add(isId)
                Next
                While r.Read()
                    Dim vals(r.FieldCount - 1) As Object
                    r.GetValues(vals)
                    rows.Add(vals)
                End While
            End Using
        End Using
        Dim rs As New ResultSet With {.Rows = rows}
        If items IsNot Nothing AndAlso items.Count <> names.Count Then items = Nothing
        For i = 0 To names.Count - 1
            Dim hint As String = Nothing
            Dim name = names(i)
            If decl(i) Is Nothing Then
                If items IsNot Nothing Then hint = ItemType(items(i), ctx)
                If hint Is Nothing Then hint = ctx.Db.ColumnType(name, ctx.Tables)
            End If
            If items IsNot Nothing AndAlso Not items(i).HasAlias AndAlso Not items(i).Simple Then name = ""
            rs.Cols.Add(MakeCol(name, decl(i), hint, rows, i))
            rs.Cols(i).Identity = ident(i)
        Next
        Return rs
    End Function

    Private Shared Function MakeCol(name As String, decl As String, hint As String, rows As List(Of Object()), i As Integer) As ColInfo
        Dim c As New ColInfo With {.Name = name}
        Dim vals = rows.Select(Function(r) r(i)).Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
        Dim type = If(decl, hint)
        Dim fam = Translate.Family(type)
        Dim args = Funcs.TypeArgs(type)
        Dim b = Funcs.TypeBase(type)
        If decl Is Nothing Then
            ' no declared type: the values decide, the hint refines numbers and dates
            If vals.Count > 0 Then
                If vals.All(Function(v) TypeOf v Is Long) Then
                    If fam <> "m" AndAlso fam <> "bit" AndAlso fam <> "f" Then fam = "i"
                    If fam = "bit" AndAlso Not vals.All(Function(v) CLng(v) = 0 OrElse CLng(v) = 1) Then fam = "i"
                ElseIf vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then
                    If fam <> "m" Then fam = "f"
                ElseIf vals.All(Function(v) TypeOf v Is Byte()) Then
                    fam = "b"
                ElseIf fam = "d" AndAlso vals.All(Function(v) TypeOf v Is String AndAlso Funcs.ToDate(v).HasValue) Then
                    fam = "d"
                Else
                    fam = "s" : args = {}
                End If
            End If
            If fam = "m" AndAlso b <> "money" Then
                Dim sc = If(args.Length > 1, args(1), Math.Min(6, vals.Select(Function(v) If(TypeOf v Is Double, Math.Max(0, (CDec(CDbl(v)) Mod 1D).ToString(Inv).Length - 2), 0)).DefaultIfEmpty(0).Max()))
                args = {38, sc}
            End If
            If fam = "" Then fam = If(vals.Count = 0, "i", "s")
            If fam = "s" Then args = {}
        End If
        Select Case fam
            Case "i"
                c.Kind = If(b = "bigint", SqlKind.BigInt, SqlKind.Int)
                If c.Kind = SqlKind.Int AndAlso vals.Any(Function(v) TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue)) Then c.Kind = SqlKind.BigInt
            Case "m"
                c.Kind = SqlKind.Dec
                If b = "money" Then
                    c.Prec = 19 : c.Scale = 4
                ElseIf b = "smallmoney" Then
                    c.Prec = 10 : c.Scale = 4
                Else
                    c.Prec = CByte(If(args.Length > 0, Math.Min(38, Math.Max(1, args(0))), 18)) : c.Scale = CByte(If(args.Length > 1, Math.Min(c.Prec, args(1)), 0))
                End If
            Case "f" : c.Kind = SqlKind.Float
            Case "bit" : c.Kind = SqlKind.Bit
            Case "d" : c.Kind = If(b = "time", SqlKind.NVarChar, SqlKind.DateTime)
            Case "b"
                c.Kind = SqlKind.VarBinary
                c.MaxLen = If(args.Length > 0 AndAlso args(0) > 0, args(0), If(b = "varbinary" AndAlso args.Length = 0 AndAlso decl IsNot Nothing, 1, -1))
                If decl Is Nothing Then c.MaxLen = 8000
            Case Else
                c.Kind = SqlKind.NVarChar
                c.MaxLen = If(args.Length > 0, If(args(0) < 0, -1, Math.Max(1, args(0))), If(b.Contains("text") OrElse b = "xml", -1, If(decl IsNot Nothing AndAlso (b = "nvarchar" OrElse b = "varchar"), 1, 4000)))
                If decl IsNot Nothing AndAlso args.Length = 0 AndAlso (b = "nvarchar" OrElse b = "varchar") Then c.MaxLen = 4000
        End Select
        ' convert the values to the column's kind
        For Each r In rows
            r(i) = Conv(r(i), c)
        Next
        For Each r In rows
            Dim v = r(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            Select Case c.Kind
                Case SqlKind.NVarChar
                    If c.MaxLen > 0 AndAlso CStr(v).Length > c.MaxLen Then c.MaxLen = If(CStr(v).Length > 4000, -1, 4000)
                Case SqlKind.VarBinary
                    If c.MaxLen > 0 AndAlso CType(v, Byte()).Length > c.MaxLen Then c.MaxLen = If(CType(v, Byte()).Length > 8000, -1, 8000)
                Case SqlKind.Dec
                    Dim digits = Math.Truncate(Math.Abs(CDec(v))).ToString(Inv).Length
                    If digits > c.Prec - c.Scale Then c.Prec = CByte(Math.Min(38, digits + c.Scale))
            End Select
        Next
        Return c
    End Function

    Public Shared Function Conv(v As Object, c As ColInfo) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Try
            Select Case c.Kind
                Case SqlKind.Int, SqlKind.BigInt
                    Dim l As Long
                    If TypeOf v Is Long Then
                        l = CLng(v)
                    ElseIf TypeOf v Is Double Then
                        l = CLng(Math.Truncate(CDbl(v)))
                    Else
                        Dim d As Double
                        If Not Double.TryParse(Convert.ToString(v, Inv), NumberStyles.Float, Inv, d) Then Return DBNull.Value
                        l = CLng(Math.Truncate(d))
                    End If
                    If c.Kind = SqlKind.Int Then Return CInt(l)
                    Return l
                Case SqlKind.Float
                    If TypeOf v Is String Then
                        Dim d As Double
                        Return If(Double.TryParse(CStr(v), NumberStyles.Float, Inv, d), CObj(d), DBNull.Value)
                    End If
                    Return Convert.ToDouble(v, Inv)
                Case SqlKind.Dec
                    Dim d As Decimal
                    If TypeOf v Is Long Then
                        d = CLng(v)
                    ElseIf TypeOf v Is Double Then
                        d = CDec(CDbl(v))
                    ElseIf Not Decimal.TryParse(Convert.ToString(v, Inv), NumberStyles.Float, Inv, d) Then
                        Return DBNull.Value
                    End If
                    Return Math.Round(d, c.Scale, MidpointRounding.AwayFromZero)
                Case SqlKind.Bit
                    If TypeOf v Is String Then Return CStr(v) = "1" OrElse CStr(v).Equals("true", StringComparison.OrdinalIgnoreCase)
                    Return Convert.ToDouble(v, Inv) <> 0
                Case SqlKind.DateTime
                    Dim d = Funcs.ToDate(v)
                    Return If(d.HasValue, CObj(d.Value), DBNull.Value)
                Case SqlKind.VarBinary
                    If TypeOf v Is Byte() Then Return v
                    Return Encoding.Latin1.GetBytes(Convert.ToString(v, Inv))
                Case Else
                    If TypeOf v Is String Then Return v
                    If TypeOf v Is Double Then Return Funcs.NumText(CDbl(v))
                    If TypeOf v Is Byte() Then Return Encoding.Latin1.GetString(CType(v, Byte()))
                    Return Convert.ToString(v, Inv)
            End Select
        Catch ex As OverflowException
            Return DBNull.Value
        End Try
    End Function

    Public Shared Function DeclOf(c As ColInfo) As String
        Select Case c.Kind
            Case SqlKind.Int : Return "int"
            Case SqlKind.BigInt : Return "bigint"
            Case SqlKind.Float : Return "float"
            Case SqlKind.Dec : Return "decimal real(" & c.Prec & "," & c.Scale & ")"
            Case SqlKind.Bit : Return "bit"
            Case SqlKind.DateTime : Return "datetime"
            Case SqlKind.VarBinary : Return "varbinary(" & If(c.MaxLen < 0, "-1", c.MaxLen.ToString()) & ")"
        End Select
        Return "nvarchar(" & If(c.MaxLen < 0, "-1", c.MaxLen.ToString()) & ") COLLATE TSQL"
    End Function

    ' ---------- DML ----------
    Private Sub SelectStmt(t As List(Of Tok))
        Dim fromAt = Sql.FindTop(t, 0, "FROM")
        Dim intoAt = Sql.FindTop(t, 0, "INTO")
        If intoAt > 0 AndAlso (fromAt < 0 OrElse intoAt < fromAt) Then SelectInto(t, intoAt) : Return
        Dim ctx = Me.Ctx(t)
        Dim rs = Query(Translate.TxS(t, ctx), SelItems(t), ctx)
        If _fmtOnly Then rs.Rows.Clear()
        _outs.Add(New OutItem With {.Kind = OutKind.Rows, .Result = rs})
    End Sub

    Private Sub SelectInto(t As List(Of Tok), intoAt As Integer)
        Dim after As Integer
        Dim target = Translate.ObjName(Translate.NameParts(t, intoAt + 1, after))
        Dim qt = t.Take(intoAt).Concat(t.Skip(after)).ToList()
        Dim ctx = Me.Ctx(qt)
        Dim sqlText = Translate.TxS(qt, ctx)
        Dim rs = Query(sqlText, SelItems(qt), ctx)
        Dim cols = rs.Cols.Select(Function(c, k) Q(If(c.Name = "", "Column" & (k + 1), c.Name)) & " " & DeclOf(c))
        NonQuery("CREATE TABLE " & Q(target) & " (" & String.Join(", ", cols) & ")", False)
        _db.Invalidate()
        NonQuery("INSERT INTO " & Q(target) & " SELECT * FROM (" & sqlText & ")")
    End Sub

    Private Function SkipHints(t As List(Of Tok), i As Integer) As Integer
        If i + 1 < t.Count AndAlso t(i).IsW("WITH") AndAlso t(i + 1).IsOp("(") Then Return Sql.Close(t, i + 1) + 1
        Return i
    End Function

    Private Sub Insert(t As List(Of Tok))
        Dim i = 1
        If t(i).IsW("INTO") Then i += 1
        Dim after As Integer
        Dim tbl = Translate.ObjName(Translate.NameParts(t, i, after))
        i = SkipHints(t, after)
        Dim ctx = Me.Ctx(t)
        Dim cols As String = ""
        If i < t.Count AndAlso t(i).IsOp("(") AndAlso i + 1 < t.Count AndAlso Not t(i + 1).IsW("SELECT") Then
            Dim c = Sql.Close(t, i)
            cols = " (" & Translate.TxS(t.GetRange(i + 1, c - i - 1), ctx) & ")"
            i = c + 1
        Else
            Dim ti = _db.Table(tbl)
            If ti IsNot Nothing AndAlso Not ti.IsView AndAlso i < t.Count AndAlso Not t(i).IsW("DEFAULT") Then
                cols = " (" & String.Join(", ", ti.Cols.Where(Function(c) Not c.Name.Equals(ti.Identity, StringComparison.OrdinalIgnoreCase)).Select(Function(c) Q(c.Name))) & ")"
            End If
        End If
        NonQuery("INSERT INTO " & Q(tbl) & cols & " " & Translate.TxS(t.GetRange(i, t.Count - i), ctx))
    End Sub

    Private Class Source
        Public Toks As New List(Of Tok)
        Public Table As String
        Public AliasName As String
        Public OnCond As New List(Of Tok)
    End Class

    Private Function ParseFrom(t As List(Of Tok)) As List(Of Source)
        Dim res As New List(Of Source)
        Dim i = 0
        While i < t.Count
            Dim s As New Source
            If res.Count > 0 Then
                If t(i).IsOp(",") Then
                    i += 1
                Else
                    While i < t.Count AndAlso t(i).IsW("INNER", "LEFT", "RIGHT", "FULL", "OUTER", "CROSS") : i += 1 : End While
                    If i < t.Count AndAlso t(i).IsW("JOIN") Then i += 1
                End If
            End If
            If i >= t.Count Then Exit While
            If t(i).IsOp("(") Then
                Dim c = Sql.Close(t, i)
                s.Toks.AddRange(t.GetRange(i, c - i + 1)) : i = c + 1
            Else
                Dim after As Integer
                Dim parts = Translate.NameParts(t, i, after)
                s.Table = Translate.ObjName(parts)
                s.Toks.AddRange(t.GetRange(i, after - i)) : i = after
            End If
            i = SkipHints(t, i)
            If i < t.Count AndAlso t(i).IsW("AS") Then i += 1
            If i < t.Count AndAlso t(i).IsName Then s.AliasName = t(i).Text : i += 1
            i = SkipHints(t, i)
            If i < t.Count AndAlso t(i).IsW("ON") Then
                i += 1
                Dim d = 0
                While i < t.Count
                    Dim x = t(i)
                    If x.IsOp("(") Then d += 1
                    If x.IsOp(")") Then d -= 1
                    If d = 0 AndAlso (x.IsOp(",") OrElse x.IsW("INNER", "FULL", "CROSS", "JOIN") OrElse (x.IsW("LEFT", "RIGHT") AndAlso Not (i + 1 < t.Count AndAlso t(i + 1).IsOp("(")))) Then Exit While
                    s.OnCond.Add(x) : i += 1
                End While
            End If
            res.Add(s)
        End While
        Return res
    End Function

    Private Function FindSource(srcs As List(Of Source), target As String) As Integer
        Dim k = srcs.FindIndex(Function(s) s.AliasName IsNot Nothing AndAlso s.AliasName.Equals(target, StringComparison.OrdinalIgnoreCase))
        If k < 0 Then k = srcs.FindIndex(Function(s) s.AliasName Is Nothing AndAlso s.Table IsNot Nothing AndAlso s.Table.Equals(target, StringComparison.OrdinalIgnoreCase))
        If k < 0 Then k = srcs.FindIndex(Function(s) s.Table IsNot Nothing AndAlso s.Table.Equals(target, StringComparison.OrdinalIgnoreCase))
        Return k
    End Function

    Private Sub Update(t As List(Of Tok))
        Dim i = 1
        Dim top As String = Nothing
        If t(i).IsW("TOP") Then
            Dim c = Sql.Close(t, i + 1)
            top = Sql.Emit(t.GetRange(i + 1, c - i)) : i = c + 1
        End If
        Dim after As Integer
        Dim target = Translate.ObjName(Translate.NameParts(t, i, after))
        Dim ctx = Me.Ctx(t)
        Dim setAt = Sql.FindTop(t, after, "SET")
        Dim fromAt = Sql.FindTop(t, setAt + 1, "FROM")
        Dim whereAt = Sql.FindTop(t, setAt + 1, "WHERE")
        Dim optAt = Sql.FindTop(t, setAt + 1, "OPTION")
        Dim endAt = If(optAt >= 0, optAt, t.Count)
        If whereAt >= 0 AndAlso fromAt > whereAt Then fromAt = -1
        Dim real = target, aliasName As String = Nothing, fromSql = ""
        Dim srcs As List(Of Source) = Nothing
        Dim k = -1
        If fromAt >= 0 Then
            srcs = ParseFrom(t.GetRange(fromAt + 1, If(whereAt >= 0, whereAt, endAt) - fromAt - 1))
            k = FindSource(srcs, target)
            If k >= 0 Then real = If(srcs(k).Table, target) : aliasName = srcs(k).AliasName
            If aliasName IsNot Nothing AndAlso _capture IsNot Nothing Then
                ' trigger bodies take no alias on the updated table: its name stands for it
                Dim al = aliasName, rl = real
                t = t.Select(Function(x, n) If(x.IsName AndAlso x.Text.Equals(al, StringComparison.OrdinalIgnoreCase) AndAlso n + 1 < t.Count AndAlso t(n + 1).IsOp("."), New Tok(TK.QIdent, rl), x)).ToList()
                aliasName = Nothing
                srcs = ParseFrom(t.GetRange(fromAt + 1, If(whereAt >= 0, whereAt, endAt) - fromAt - 1))
            End If
        End If
        Dim setEnd = {fromAt, whereAt, endAt}.Where(Function(x) x >= 0).Min()
        Dim sets As New List(Of String)
        For Each a In Sql.SplitTop(t.GetRange(setAt + 1, setEnd - setAt - 1))
            Dim eq = a.FindIndex(Function(x) x.IsOp("=") OrElse x.IsOp("+=") OrElse x.IsOp("-=") OrElse x.IsOp("*=") OrElse x.IsOp("/="))
            If eq < 1 Then Throw New SqlError(102, "Incorrect syntax near 'SET'.")
            Dim col = a(eq - 1).Text
            Dim rhs = a.GetRange(eq + 1, a.Count - eq - 1)
            If a(eq).Text <> "=" Then
                rhs.InsertRange(0, {New Tok(TK.QIdent, col), New Tok(TK.Op, a(eq).Text.Substring(0, 1)), New Tok(TK.Op, "(")})
                rhs.Add(New Tok(TK.Op, ")"))
            End If
            sets.Add(Q(col) & " = " & Translate.TxS(rhs, ctx))
        Next
        Dim conds As New List(Of String)
        If whereAt >= 0 Then conds.Add(Translate.TxS(t.GetRange(whereAt + 1, endAt - whereAt - 1), ctx))
        If srcs IsNot Nothing Then
            For Each s In srcs
                If s.OnCond.Count > 0 Then conds.Insert(0, Translate.TxS(s.OnCond, ctx))
            Next
            Dim rest = srcs.Where(Function(s, n) n <> k).Select(Function(s) Translate.TxS(s.Toks, ctx) & If(s.AliasName IsNot Nothing, " AS " & Q(s.AliasName), "")).ToList()
            If rest.Count > 0 Then fromSql = " FROM " & String.Join(", ", rest)
        End If
        Dim whereSql = If(conds.Count > 0, " WHERE (" & String.Join(") AND (", conds) & ")", "")
        If top IsNot Nothing Then
            whereSql = " WHERE rowid IN (SELECT rowid FROM " & Q(real) & whereSql & " LIMIT " & Translate.TxS(Sql.Tokenize(top), ctx) & ")"
        End If
        NonQuery("UPDATE " & Q(real) & If(aliasName IsNot Nothing, " AS " & Q(aliasName), "") & " SET " & String.Join(", ", sets) & fromSql & whereSql)
    End Sub

    Private Sub Delete(t As List(Of Tok))
        Dim i = 1
        Dim ctx = Me.Ctx(t)
        Dim top As String = Nothing
        If t(i).IsW("TOP") Then
            i += 1
            If t(i).IsOp("(") Then
                Dim c = Sql.Close(t, i)
                top = Translate.TxS(t.GetRange(i + 1, c - i - 1), ctx) : i = c + 1
            Else
                top = t(i).Text : i += 1
            End If
            If t(i).IsW("PERCENT") Then i += 1
        End If
        If t(i).IsW("FROM") Then i += 1
        Dim after As Integer
        Dim target = Translate.ObjName(Translate.NameParts(t, i, after))
        i = SkipHints(t, after)
        Dim fromAt = Sql.FindTop(t, i, "FROM")
        Dim whereAt = Sql.FindTop(t, i, "WHERE")
        If whereAt >= 0 AndAlso fromAt > whereAt Then fromAt = -1
        Dim whereSql = If(whereAt >= 0, " WHERE " & Translate.TxS(t.GetRange(whereAt + 1, t.Count - whereAt - 1), ctx), "")
        Dim limitSql = If(top IsNot Nothing, " LIMIT " & top, "")
        If fromAt < 0 Then
            If top Is Nothing Then
                NonQuery("DELETE FROM " & Q(target) & whereSql)
            Else
                NonQuery("DELETE FROM " & Q(target) & " WHERE rowid IN (SELECT rowid FROM " & Q(target) & whereSql & limitSql & ")")
            End If
            Return
        End If
        Dim fromToks = t.GetRange(fromAt + 1, If(whereAt >= 0, whereAt, t.Count) - fromAt - 1)
        Dim srcs = ParseFrom(fromToks)
        Dim k = FindSource(srcs, target)
        Dim real = If(k >= 0, If(srcs(k).Table, target), target)
        Dim ref = If(k >= 0, If(srcs(k).AliasName, real), target)
        NonQuery("DELETE FROM " & Q(real) & " WHERE rowid IN (SELECT " & Q(ref) & ".rowid FROM " & Translate.TxS(fromToks, ctx) & whereSql & limitSql & ")")
    End Sub

    ' ---------- session statements ----------
    Private Sub SetStmt(t As List(Of Tok))
        If t.Count < 3 Then Return
        Dim onOff = t(t.Count - 1).IsW("ON")
        Select Case t(1).U
            Case "FMTONLY" : _fmtOnly = onOff
            Case "NOCOUNT" : _noCount = onOff
        End Select
    End Sub

    Private Sub UseDb(name As String)
        If Not Dbs.Exists(name) Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim old = _db.Name
        _db = Dbs.GetDb(name, False)
        _outs.Add(New OutItem With {.Kind = OutKind.EnvDb, .Message = _db.Name, .Message2 = old})
    End Sub

    Private Sub ExecProc(t As List(Of Tok))
        Dim after As Integer
        Dim i = 1
        If i + 2 < t.Count AndAlso t(i).Kind = TK.Param AndAlso t(i + 1).IsOp("=") Then i += 2
        Dim proc = Translate.ObjName(Translate.NameParts(t, i, after)).ToLowerInvariant()
        Dim args As New List(Of Object)
        For Each a In Sql.SplitTop(t.GetRange(after, t.Count - after))
            If a.Count = 0 Then Continue For
            If a.Count >= 3 AndAlso a(0).Kind = TK.Param AndAlso a(1).IsOp("=") Then a = a.GetRange(2, a.Count - 2)
            Dim v = a(a.Count - 1)
            If v.Kind = TK.Str Then
                args.Add(v.Text)
            ElseIf v.Kind = TK.Num Then
                args.Add(Double.Parse(If(a(0).IsOp("-"), "-", "") & v.Text, Inv))
            ElseIf v.Kind = TK.Param Then
                args.Add(If(_params.ContainsKey(v.Text), _params(v.Text), Nothing))
            Else
                args.Add(If(v.IsW("NULL"), Nothing, v.Text))
            End If
        Next
        Select Case proc
            Case "sp_databases"
                Dim rs As New ResultSet
                rs.Cols.Add(New ColInfo With {.Name = "DATABASE_NAME", .Kind = SqlKind.NVarChar, .MaxLen = 128})
                rs.Cols.Add(New ColInfo With {.Name = "DATABASE_SIZE", .Kind = SqlKind.Int})
                rs.Cols.Add(New ColInfo With {.Name = "REMARKS", .Kind = SqlKind.NVarChar, .MaxLen = 254})
                For Each n In Dbs.List()
                    Dim f = Dbs.FileFor(n)
                    rs.Rows.Add({n, CInt(If(File.Exists(f), New FileInfo(f).Length \ 1024, 8192)), DBNull.Value})
                Next
                _outs.Add(New OutItem With {.Kind = OutKind.Rows, .Result = rs})
            Case "sp_tablecollations_100", "sp_tablecollations_90"
                Dim tbl = Funcs.ConvertText(args(0), 0).ToString()
                Using c = _db.Conn.CreateCommand()
                    c.CommandText = "SELECT tsql_objname(@t)"
                    c.Parameters.AddWithValue("@t", tbl)
                    tbl = CStr(c.ExecuteScalar())
                End Using
                Dim ti = _db.Table(tbl)
                If ti Is Nothing Then Throw New SqlError(208, "Invalid object name '" & tbl & "'.")
                Dim rs As New ResultSet
                rs.Cols.Add(New ColInfo With {.Name = "colid", .Kind = SqlKind.Int})
                rs.Cols.Add(New ColInfo With {.Name = "name", .Kind = SqlKind.NVarChar, .MaxLen = 128})
                rs.Cols.Add(New ColInfo With {.Name = "tds_collation_100", .Kind = SqlKind.VarBinary, .MaxLen = 5})
                rs.Cols.Add(New ColInfo With {.Name = "collation_name", .Kind = SqlKind.NVarChar, .MaxLen = 128})
                For k = 0 To ti.Cols.Count - 1
                    Dim s = Translate.Family(ti.Cols(k).Type) = "s"
                    rs.Rows.Add({k + 1, ti.Cols(k).Name, If(s, CObj(New Byte() {&H9, &H4, &HD0, &H0, &H34}), DBNull.Value), If(s, CObj("SQL_Latin1_General_CP1_CI_AS"), DBNull.Value)})
                Next
                _outs.Add(New OutItem With {.Kind = OutKind.Rows, .Result = rs})
            Case "sp_rename"
                Dim old = CStr(args(0)), nw = CStr(args(1))
                Dim kind = If(args.Count > 2 AndAlso args(2) IsNot Nothing, CStr(args(2)).ToUpperInvariant(), "OBJECT")
                If kind = "COLUMN" Then
                    Dim p = old.Split("."c)
                    NonQuery("ALTER TABLE " & Q(p(p.Length - 2).Trim("["c, "]"c)) & " RENAME COLUMN " & Q(p(p.Length - 1).Trim("["c, "]"c)) & " TO " & Q(nw), False)
                Else
                    NonQuery("ALTER TABLE " & Q(old.Split("."c).Last().Trim("["c, "]"c)) & " RENAME TO " & Q(nw), False)
                End If
                _db.Invalidate()
            Case "sp_executesql"
            Case Else
                Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
        End Select
    End Sub

    ' ---------- bulk copy ----------
    ' BULK INSERT t FROM 'file' WITH (FIRSTROW = n, FIELDTERMINATOR = ',', ROWTERMINATOR = '\n', KEEPNULLS, KEEPIDENTITY)
    Private Sub BulkInsertFile(t As List(Of Tok))
        Dim after As Integer
        Dim tbl = Translate.ObjName(Translate.NameParts(t, 2, after))
        Dim ti = _db.Table(tbl)
        If ti Is Nothing Then Throw New SqlError(208, "Invalid object name '" & tbl & "'.")
        Dim file = t.Skip(after).First(Function(x) x.Kind = TK.Str).Text
        Dim opts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim w = t.FindIndex(Function(x) x.IsW("WITH"))
        If w > 0 Then
            For Each o In Sql.SplitTop(t.GetRange(w + 2, Sql.Close(t, w + 1) - w - 2))
                If o.Count > 0 Then opts(o(0).Text) = If(o.Count > 2, o(2).Text, "")
            Next
        End If
        Dim p = DiskPath(file)
        If Not IO.File.Exists(p) Then Throw New SqlError(4861, "Cannot bulk load because the file """ & file & """ could not be opened. Operating system error code 3(The system cannot find the path specified.).")
        Dim ft = If(opts.ContainsKey("FIELDTERMINATOR"), Regex.Unescape(opts("FIELDTERMINATOR")), vbTab)
        Dim rt = If(opts.ContainsKey("ROWTERMINATOR"), Regex.Unescape(opts("ROWTERMINATOR")), vbLf)
        Dim first = If(opts.ContainsKey("FIRSTROW"), CInt(opts("FIRSTROW")), 1)
        Dim keepId = opts.ContainsKey("KEEPIDENTITY")
        Dim lines = IO.File.ReadAllText(p).Replace(vbCrLf, vbLf).Split(If(rt = vbCrLf, vbLf, rt))
        Dim cols = ti.Cols.Select(Function(c, k) k).Where(Function(k) keepId OrElse Not ti.Cols(k).Name.Equals(ti.Identity, StringComparison.OrdinalIgnoreCase)).ToList()
        Dim sqlText = "INSERT INTO " & Q(ti.Name) & " (" & String.Join(", ", cols.Select(Function(k) Q(ti.Cols(k).Name))) & ") VALUES (" & String.Join(", ", cols.Select(Function(k) "@p" & k)) & ")"
        Dim n = 0
        Using tx = OwnTx()
            Using c = _db.Conn.CreateCommand()
                c.CommandText = sqlText : c.Transaction = tx
                For Each k In cols : c.Parameters.Add(New SqliteParameter("@p" & k, DBNull.Value)) : Next
                For li = first - 1 To lines.Length - 1
                    If lines(li).Trim() = "" Then Continue For
                    Dim f = lines(li).Split(ft)
                    For qi = 0 To cols.Count - 1
                        Dim k = cols(qi)
                        Dim v As Object = If(k < f.Length, f(k), "")
                        Dim fam = Translate.Family(ti.Cols(k).Type)
                        If CStr(v) = "" Then
                            v = DBNull.Value
                        ElseIf fam = "bit" Then
                            v = If(CStr(v).Equals("TRUE", StringComparison.OrdinalIgnoreCase) OrElse CStr(v) = "1", 1L, 0L)
                        End If
                        c.Parameters(qi).Value = ToSqlite(v)
                    Next
                    c.ExecuteNonQuery() : n += 1
                Next
            End Using
            If tx IsNot Nothing Then tx.Commit()
        End Using
        If Not _noCount Then _outs.Add(New OutItem With {.Kind = OutKind.Count, .Number = n})
    End Sub

    Private Sub InsertBulk(t As List(Of Tok))
        Dim after As Integer
        _bulkTable = Translate.ObjName(Translate.NameParts(t, 2, after))
        _bulkCols = New List(Of String)
        If after < t.Count AndAlso t(after).IsOp("(") Then
            Dim c = Sql.Close(t, after)
            For Each part In Sql.SplitTop(t.GetRange(after + 1, c - after - 1))
                If part.Count > 0 Then _bulkCols.Add(part(0).Text)
            Next
        End If
    End Sub

    Public Function BulkInsert(rows As List(Of Object())) As List(Of OutItem)
        _outs = New List(Of OutItem)
        _params = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Try
            If _bulkTable Is Nothing Then Throw New SqlError(4804, "While reading current row from host, a premature end-of-message was encountered.")
            SyncLock _db.Lock
                Dim cols = _bulkCols
                Dim sqlText = "INSERT INTO " & Q(_bulkTable) & " (" & String.Join(", ", cols.Select(Function(c) Q(c))) & ") VALUES (" & String.Join(", ", cols.Select(Function(c, k) "@p" & k)) & ")"
                Using tx = OwnTx()
                    Using c = _db.Conn.CreateCommand()
                        c.CommandText = sqlText
                        c.Transaction = tx
                        For k = 0 To cols.Count - 1 : c.Parameters.Add(New SqliteParameter("@p" & k, DBNull.Value)) : Next
                        For Each r In rows
                            For k = 0 To cols.Count - 1 : c.Parameters(k).Value = ToSqlite(If(k < r.Length, r(k), Nothing)) : Next
                            c.ExecuteNonQuery()
                        Next
                    End Using
                    If tx IsNot Nothing Then tx.Commit()
                End Using
            End SyncLock
            _outs.Add(New OutItem With {.Kind = OutKind.Count, .Number = rows.Count})
        Catch ex As SqlError
            _outs.Add(New OutItem With {.Kind = OutKind.Err, .Number = ex.Number, .Message = ex.Message})
        Catch ex As SqliteException
            _outs.Add(MapError(ex.Message))
        End Try
        _bulkTable = Nothing
        Return _outs
    End Function
End Class
