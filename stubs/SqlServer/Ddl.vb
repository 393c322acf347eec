' Stand-in for Microsoft SQL Server: CREATE/ALTER/DROP of databases, tables, views, indexes and triggers,
' BACKUP/RESTORE DATABASE (copies of the SQLite file).
Imports System.Text.RegularExpressions

Partial Public Class Executor
    Private Shared ReadOnly NowExpr As String = "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"

    Private Function ColumnDef(e As List(Of Tok), ctx As TxCtx, forAlter As Boolean, ByRef identity As Boolean, ByRef pk As Boolean) As String
        Dim name = e(0).Text
        Dim i = 1
        If i < e.Count AndAlso e(i).IsW("AS") Then
            Dim expr = e.GetRange(i + 1, e.Count - i - 1).Where(Function(x) Not x.IsW("PERSISTED")).ToList()
            Return Q(name) & " AS (" & Translate.TxS(expr, ctx) & ")"
        End If
        Dim type = ""
        If i < e.Count AndAlso (e(i).Kind = TK.QIdent OrElse (e(i).Kind = TK.Word AndAlso Not e(i).IsW("NULL", "NOT", "IDENTITY", "PRIMARY", "DEFAULT", "CONSTRAINT", "UNIQUE", "COLLATE"))) Then
            type = e(i).Text.ToLowerInvariant() : i += 1
            If i + 1 < e.Count AndAlso e(i).IsOp(".") Then type = e(i + 1).Text.ToLowerInvariant() : i += 2
            If i < e.Count AndAlso e(i).Kind = TK.Word AndAlso {"PRECISION", "VARYING"}.Contains(e(i).U) Then type &= " " & e(i).Text.ToLowerInvariant() : i += 1
            If i < e.Count AndAlso e(i).IsOp("(") Then
                Dim c = Sql.Close(e, i)
                type &= "(" & String.Join("", e.GetRange(i + 1, c - i - 1).Select(Function(x) x.Text.ToLowerInvariant())) & ")"
                i = c + 1
            End If
            type = type.Replace("(max)", "(-1)")
            type = RealAffinity(type)
        End If
        Dim notNull = False, unique = False
        Dim dflt As String = Nothing
        While i < e.Count
            Dim x = e(i)
            If x.IsW("NOT") AndAlso i + 1 < e.Count AndAlso e(i + 1).IsW("NULL") Then
                notNull = True : i += 2
            ElseIf x.IsW("IDENTITY") Then
                identity = True : i += 1
                If i < e.Count AndAlso e(i).IsOp("(") Then i = Sql.Close(e, i) + 1
            ElseIf x.IsW("PRIMARY") Then
                pk = True : i += 2
            ElseIf x.IsW("UNIQUE") Then
                unique = True : i += 1
            ElseIf x.IsW("CONSTRAINT", "COLLATE") Then
                i += 2
            ElseIf x.IsW("DEFAULT") Then
                i += 1
                Dim st = i
                If e(i).IsOp("(") Then
                    i = Sql.Close(e, i) + 1
                ElseIf e(i).IsOp("-") Then
                    i += 2
                ElseIf e(i).Kind = TK.Word AndAlso i + 1 < e.Count AndAlso e(i + 1).IsOp("(") Then
                    i = Sql.Close(e, i + 1) + 1
                Else
                    i += 1
                End If
                dflt = Translate.TxS(e.GetRange(st, i - st), ctx)
                dflt = Regex.Replace(dflt, "tsql_getdate\s*\(\s*\)", NowExpr)
            ElseIf x.IsW("REFERENCES") Then
                i = e.Count
            ElseIf x.IsW("CHECK") AndAlso i + 1 < e.Count AndAlso e(i + 1).IsOp("(") Then
                i = Sql.Close(e, i + 1) + 1
            Else
                i += 1
            End If
        End While
        If identity AndAlso Not forAlter Then Return Q(name) & " INTEGER PRIMARY KEY AUTOINCREMENT"
        If type = "" Then type = "sql_variant"
        If identity Then type = "int"
        Dim s = Q(name) & " " & type
        If Translate.Family(type) = "s" Then s &= " COLLATE TSQL"
        If forAlter AndAlso dflt IsNot Nothing Then
            ' SQLite adds columns only with a literal default
            Dim lit = dflt.Trim()
            While lit.StartsWith("(") AndAlso lit.EndsWith(")") : lit = lit.Substring(1, lit.Length - 2).Trim() : End While
            dflt = If(Regex.IsMatch(lit, "^(-?\s*[\d.]+|'([^']|'')*'|NULL)$", RegexOptions.IgnoreCase), lit, Nothing)
        End If
        If notNull AndAlso Not (forAlter AndAlso (dflt Is Nothing OrElse dflt.Equals("NULL", StringComparison.OrdinalIgnoreCase))) Then s &= " NOT NULL"
        If dflt IsNot Nothing Then s &= " DEFAULT " & If(forAlter, dflt, "(" & dflt & ")")
        If unique AndAlso Not forAlter Then s &= " UNIQUE"
        Return s
    End Function

    ' decimal and money columns get REAL affinity ("decimal real(18,2)"), so that SQLite divides them as
    ' SQL Server divides decimals, also when a value has no fraction.
    Public Shared Function RealAffinity(type As String) As String
        If Translate.Family(type) <> "m" OrElse type.Contains(" real") Then Return type
        Dim p = type.IndexOf("("c)
        Return If(p < 0, type & " real", type.Substring(0, p) & " real" & type.Substring(p))
    End Function

    Private Shared Function ColList(t As List(Of Tok), i As Integer, ByRef after As Integer) As List(Of String)
        While i < t.Count AndAlso Not t(i).IsOp("(") : i += 1 : End While
        If i >= t.Count Then after = i : Return New List(Of String)
        Dim c = Sql.Close(t, i)
        after = c + 1
        Return Sql.SplitTop(t.GetRange(i + 1, c - i - 1)).Where(Function(p) p.Count > 0).Select(Function(p) p(0).Text).ToList()
    End Function

    Private Sub Create(t As List(Of Tok))
        Dim i = 1
        Dim orAlter = False
        If t(i).IsW("OR") Then i += 2 : orAlter = True
        Dim unique = False
        While t(i).IsW("UNIQUE", "CLUSTERED", "NONCLUSTERED")
            If t(i).IsW("UNIQUE") Then unique = True
            i += 1
        End While
        Select Case t(i).U
            Case "TABLE" : CreateTable(t, i + 1)
            Case "INDEX" : CreateIndex(t, i + 1, unique)
            Case "VIEW" : CreateView(t, i + 1, orAlter)
            Case "TRIGGER" : CreateTrigger(t, i + 1, orAlter)
            Case "DATABASE"
                Dim name = t(i + 1).Text
                If Dbs.Exists(name) Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
                Dbs.GetDb(name, True)
            Case Else ' procedures, functions, schemas, types, statistics, users: accepted, not kept
        End Select
    End Sub

    Private Function CreateTableSql(name As String, elems As List(Of List(Of Tok)), ctx As TxCtx) As String
        Dim defs As New List(Of String)
        Dim pkCols As List(Of String) = Nothing, pkName As String = Nothing, identityCol As String = Nothing
        Dim uniques As New List(Of String)
        For Each e In elems
            If e.Count = 0 Then Continue For
            Dim j = 0
            Dim cname As String = Nothing
            If e(0).IsW("CONSTRAINT") Then cname = e(1).Text : j = 2
            If j < e.Count AndAlso e(j).IsW("PRIMARY", "UNIQUE") Then
                Dim after As Integer
                Dim cols = ColList(e, j, after)
                If e(j).IsW("PRIMARY") Then
                    pkCols = cols : pkName = cname
                Else
                    uniques.Add(If(cname IsNot Nothing, "CONSTRAINT " & Q(cname) & " ", "") & "UNIQUE (" & String.Join(", ", cols.Select(AddressOf Q)) & ")")
                End If
            ElseIf j < e.Count AndAlso e(j).IsW("FOREIGN", "CHECK", "INDEX", "DEFAULT") Then
            ElseIf j = 0 Then
                Dim ident = False, pk = False
                defs.Add(ColumnDef(e, ctx, False, ident, pk))
                If ident Then identityCol = e(0).Text
                If pk Then pkCols = New List(Of String) From {e(0).Text}
            End If
        Next
        If pkCols IsNot Nothing Then
            If identityCol IsNot Nothing AndAlso pkCols.Count = 1 AndAlso pkCols(0).Equals(identityCol, StringComparison.OrdinalIgnoreCase) Then
            ElseIf identityCol IsNot Nothing Then
                defs.Add(If(pkName IsNot Nothing, "CONSTRAINT " & Q(pkName) & " ", "") & "UNIQUE (" & String.Join(", ", pkCols.Select(AddressOf Q)) & ")")
            Else
                defs.Add(If(pkName IsNot Nothing, "CONSTRAINT " & Q(pkName) & " ", "") & "PRIMARY KEY (" & String.Join(", ", pkCols.Select(AddressOf Q)) & ")")
            End If
        End If
        defs.AddRange(uniques)
        Return "CREATE TABLE " & Q(name) & " (" & String.Join(", ", defs) & ")"
    End Function

    Private Sub CreateTable(t As List(Of Tok), i As Integer)
        Dim after As Integer
        Dim name = Translate.ObjName(Translate.NameParts(t, i, after))
        If after >= t.Count OrElse Not t(after).IsOp("(") Then Throw New SqlError(102, "Incorrect syntax near '" & name & "'.")
        Dim c = Sql.Close(t, after)
        If _db.Table(name) IsNot Nothing Then Throw New SqlError(2714, "There is already an object named '" & name & "' in the database.")
        NonQuery(CreateTableSql(name, Sql.SplitTop(t.GetRange(after + 1, c - after - 1)), Ctx(t)), False)
        _db.Invalidate()
    End Sub

    Private Function IndexName(name As String, tbl As String) As String
        Dim owner As String = Nothing
        If _db.Indexes.TryGetValue(name, owner) AndAlso owner.Equals(tbl, StringComparison.OrdinalIgnoreCase) Then Return name
        If _db.Indexes.ContainsKey(name & "$" & tbl) Then Return name & "$" & tbl
        Return Nothing
    End Function

    Private Sub MakeIndex(name As String, tbl As String, cols As List(Of String), unique As Boolean)
        If _db.Table(tbl) Is Nothing Then Throw New SqlError(1088, "Cannot find the object """ & tbl & """ because it does not exist or you do not have permissions.")
        If IndexName(name, tbl) IsNot Nothing Then Throw New SqlError(1913, "The operation failed because an index or statistics with name '" & name & "' already exists on table 'dbo." & tbl & "'.")
        Dim real = If(_db.Indexes.ContainsKey(name), name & "$" & tbl, name)
        NonQuery("CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & Q(real) & " ON " & Q(tbl) & " (" & String.Join(", ", cols) & ")", False)
        _db.Invalidate()
    End Sub

    Private Sub CreateIndex(t As List(Of Tok), i As Integer, unique As Boolean)
        Dim name = t(i).Text
        Dim after As Integer
        Dim tbl = Translate.ObjName(Translate.NameParts(t, i + 2, after))
        Dim c = Sql.Close(t, after)
        Dim cols = Sql.SplitTop(t.GetRange(after + 1, c - after - 1)).Where(Function(p) p.Count > 0).Select(Function(p) Q(p(0).Text) & If(p.Count > 1 AndAlso p(1).IsW("DESC"), " DESC", "")).ToList()
        MakeIndex(name, tbl, cols, unique)
    End Sub

    Private Sub CreateView(t As List(Of Tok), i As Integer, replace As Boolean)
        Dim after As Integer
        Dim name = Translate.ObjName(Translate.NameParts(t, i, after))
        Dim cols = ""
        If t(after).IsOp("(") Then
            Dim c = Sql.Close(t, after)
            cols = " (" & String.Join(", ", Sql.SplitTop(t.GetRange(after + 1, c - after - 1)).Select(Function(p) Q(p(0).Text))) & ")"
            after = c + 1
        End If
        Dim asAt = after
        While asAt < t.Count AndAlso Not t(asAt).IsW("AS") : asAt += 1 : End While
        Dim body = t.GetRange(asAt + 1, t.Count - asAt - 1)
        If body.Count >= 3 AndAlso body(body.Count - 1).IsW("OPTION") AndAlso body(body.Count - 2).IsW("CHECK") Then body.RemoveRange(body.Count - 3, 3)
        While body.Count > 0 AndAlso body(body.Count - 1).IsOp(";") : body.RemoveAt(body.Count - 1) : End While
        Dim ti = _db.Table(name)
        If ti IsNot Nothing Then
            If Not replace Then Throw New SqlError(2714, "There is already an object named '" & name & "' in the database.")
            NonQuery("DROP " & If(ti.IsView, "VIEW ", "TABLE ") & Q(ti.Name), False)
        End If
        NonQuery("CREATE VIEW " & Q(name) & cols & " AS " & Translate.TxS(body, Ctx(body)), False)
        _db.Invalidate()
    End Sub

    Private Sub Alter(t As List(Of Tok))
        Select Case t(1).U
            Case "TABLE" : AlterTable(t)
            Case "VIEW" : CreateView(t, 2, True)
            Case "TRIGGER" : CreateTrigger(t, 2, True)
            Case Else ' ALTER DATABASE / INDEX / PROCEDURE ...: accepted
        End Select
    End Sub

    Private Sub AlterTable(t As List(Of Tok))
        Dim after As Integer
        Dim tbl = Translate.ObjName(Translate.NameParts(t, 2, after))
        Dim ti = _db.Table(tbl)
        If ti Is Nothing Then Throw New SqlError(4902, "Cannot find the object """ & tbl & """ because it does not exist or you do not have permissions.")
        Dim i = after
        If t(i).IsW("WITH") AndAlso t(i + 1).IsW("CHECK", "NOCHECK") Then i += 2
        Dim ctx = Me.Ctx(t)
        Select Case t(i).U
            Case "ADD"
                For Each e In Sql.SplitTop(t.GetRange(i + 1, t.Count - i - 1))
                    If e.Count = 0 Then Continue For
                    If e(0).IsW("COLUMN") Then e.RemoveAt(0)
                    If e(0).IsW("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "DEFAULT") Then
                        AddConstraint(ti, e)
                    Else
                        If ti.Col(e(0).Text) IsNot Nothing Then Throw New SqlError(2705, "Column names in each table must be unique. Column name '" & e(0).Text & "' in table '" & tbl & "' is specified more than once.")
                        Dim ident = False, pk = False
                        NonQuery("ALTER TABLE " & Q(ti.Name) & " ADD COLUMN " & ColumnDef(e, ctx, True, ident, pk), False)
                        _db.Invalidate() : ti = _db.Table(tbl)
                    End If
                Next
            Case "ALTER"
                Dim e = t.GetRange(i + 2, t.Count - i - 2)
                If ti.Col(e(0).Text) Is Nothing Then Throw New SqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & e(0).Text & "' does not exist in table '" & tbl & "'.")
                If e(0).Text.Equals(ti.Identity, StringComparison.OrdinalIgnoreCase) Then Return
                Dim ident = False, pk = False
                Dim def = ColumnDef(e, ctx, False, ident, pk)
                Rebuild(ti, Function(el) If(el.Count > 0 AndAlso el(0).Text.Equals(e(0).Text, StringComparison.OrdinalIgnoreCase), Sql.Tokenize(def), el))
            Case "DROP"
                Dim j = i + 1
                Dim isCol = t(j).IsW("COLUMN")
                If isCol OrElse t(j).IsW("CONSTRAINT") Then j += 1
                Dim ifExists = t(j).IsW("IF") AndAlso t(j + 1).IsW("EXISTS")
                If ifExists Then j += 2
                For Each p In Sql.SplitTop(t.GetRange(j, t.Count - j))
                    If p.Count = 0 Then Continue For
                    Dim n = p(p.Count - 1).Text
                    If isCol Then
                        If ti.Col(n) Is Nothing Then
                            If ifExists Then Continue For
                            Throw New SqlError(4924, "ALTER TABLE DROP COLUMN failed because column '" & n & "' does not exist in table '" & tbl & "'.")
                        End If
                        For Each ix In _db.Indexes.Where(Function(kv) kv.Value.Equals(ti.Name, StringComparison.OrdinalIgnoreCase)).Select(Function(kv) kv.Key).ToList()
                            If IndexColumns(ix).Contains(n, StringComparer.OrdinalIgnoreCase) Then NonQuery("DROP INDEX " & Q(ix), False)
                        Next
                        NonQuery("ALTER TABLE " & Q(ti.Name) & " DROP COLUMN " & Q(n), False)
                        _db.Invalidate() : ti = _db.Table(tbl)
                    Else
                        DropConstraint(ti, n, ifExists)
                    End If
                Next
            Case Else ' NOCHECK / CHECK / ENABLE / DISABLE / SET: accepted
        End Select
    End Sub

    Private Function IndexColumns(ix As String) As List(Of String)
        Dim l As New List(Of String)
        Using c = _db.Conn.CreateCommand()
            c.CommandText = "SELECT name FROM pragma_index_info(@i)"
            c.Parameters.AddWithValue("@i", ix)
            Using r = c.ExecuteReader()
                While r.Read() : l.Add(If(r.IsDBNull(0), "", r.GetString(0))) : End While
            End Using
        End Using
        Return l
    End Function

    Private Sub AddConstraint(ti As TableInfo, e As List(Of Tok))
        Dim j = 0
        Dim cname As String = Nothing
        If e(0).IsW("CONSTRAINT") Then cname = e(1).Text : j = 2
        Dim after As Integer
        Select Case e(j).U
            Case "PRIMARY"
                If ti.Cols.Any(Function(c) c.Pk) OrElse _db.Indexes.Any(Function(kv) kv.Value.Equals(ti.Name, StringComparison.OrdinalIgnoreCase) AndAlso kv.Key.StartsWith("PK", StringComparison.OrdinalIgnoreCase)) Then
                    Throw New SqlError(1779, "Table '" & ti.Name & "' already has a primary key defined on it.")
                End If
                Dim cols = ColList(e, j, after)
                If cname IsNot Nothing AndAlso _db.Tables.ContainsKey(cname) OrElse (cname IsNot Nothing AndAlso _db.Indexes.ContainsKey(cname)) Then Throw New SqlError(2714, "There is already an object named '" & cname & "' in the database.")
                MakeIndex(If(cname, "PK_" & ti.Name), ti.Name, cols.Select(AddressOf Q).ToList(), True)
            Case "UNIQUE"
                Dim cols = ColList(e, j, after)
                MakeIndex(If(cname, "UQ_" & ti.Name & "_" & String.Join("_", cols)), ti.Name, cols.Select(AddressOf Q).ToList(), True)
            Case "DEFAULT"
                ' DEFAULT (expr) FOR col: the column's default in the table definition
                Dim forAt = e.FindIndex(Function(x) x.IsW("FOR"))
                If forAt < 0 Then Return
                Dim col = e(forAt + 1).Text
                Dim expr = e.GetRange(j + 1, forAt - j - 1)
                Dim dflt = Regex.Replace(Translate.TxS(expr, Ctx(expr)), "tsql_getdate\s*\(\s*\)", NowExpr)
                Rebuild(ti, Function(el)
                                If el.Count = 0 OrElse Not el(0).Text.Equals(col, StringComparison.OrdinalIgnoreCase) Then Return el
                                Dim k = el.FindIndex(Function(x) x.IsW("DEFAULT"))
                                Dim kept = If(k < 0, el, el.Take(k).Concat(el.Skip(k + 2)).ToList())
                                Return kept.Concat(Sql.Tokenize(" DEFAULT (" & dflt & ")")).ToList()
                            End Function)
        End Select
    End Sub

    Private Sub DropConstraint(ti As TableInfo, name As String, ifExists As Boolean)
        Dim ix = IndexName(name, ti.Name)
        If ix IsNot Nothing Then
            NonQuery("DROP INDEX " & Q(ix), False)
            _db.Invalidate() : Return
        End If
        Dim elems = TableElements(ti)
        If elems.Any(Function(el) el.Count > 1 AndAlso el(0).IsW("CONSTRAINT") AndAlso el(1).Text.Equals(name, StringComparison.OrdinalIgnoreCase)) Then
            Rebuild(ti, Function(el) If(el.Count > 1 AndAlso el(0).IsW("CONSTRAINT") AndAlso el(1).Text.Equals(name, StringComparison.OrdinalIgnoreCase), Nothing, el))
            Return
        End If
        If name.StartsWith("DF", StringComparison.OrdinalIgnoreCase) OrElse name.StartsWith("FK", StringComparison.OrdinalIgnoreCase) OrElse name.StartsWith("CK", StringComparison.OrdinalIgnoreCase) OrElse ifExists Then Return
        Throw New SqlError(3728, "'" & name & "' is not a constraint.")
    End Sub

    Private Function TableElements(ti As TableInfo) As List(Of List(Of Tok))
        Dim t = Sql.Tokenize(ti.Sql)
        Dim open = t.FindIndex(Function(x) x.IsOp("("))
        Return Sql.SplitTop(t.GetRange(open + 1, Sql.Close(t, open) - open - 1))
    End Function

    ' Rebuilds a table with changed column/constraint definitions (SQLite cannot alter them in place).
    Private Sub Rebuild(ti As TableInfo, change As Func(Of List(Of Tok), List(Of Tok)))
        Dim elems = TableElements(ti).Select(change).Where(Function(el) el IsNot Nothing).ToList()
        Dim tmp = ti.Name & "$rebuild"
        Dim newSql = "CREATE TABLE " & Q(tmp) & " (" & String.Join(", ", elems.Select(Function(el) Sql.Emit(el))) & ")"
        Dim extras As New List(Of String)
        Using c = _db.Conn.CreateCommand()
            c.CommandText = "SELECT sql FROM main.sqlite_master WHERE tbl_name = @t AND type IN ('index','trigger') AND sql IS NOT NULL"
            c.Parameters.AddWithValue("@t", ti.Name)
            Using r = c.ExecuteReader()
                While r.Read() : extras.Add(r.GetString(0)) : End While
            End Using
        End Using
        NonQuery("PRAGMA legacy_alter_table=ON", False)
        Try
            Using tx = OwnTx()
                For Each s In {newSql}
                    NonQueryTx(s, tx)
                Next
                _db.Invalidate()
                Dim keep = _db.Table(tmp).Cols.Select(Function(c) c.Name).Where(Function(n) ti.Col(n) IsNot Nothing).Select(AddressOf Q)
                Dim cl = String.Join(", ", keep)
                NonQueryTx("INSERT INTO " & Q(tmp) & " (" & cl & ") SELECT " & cl & " FROM " & Q(ti.Name), tx)
                NonQueryTx("DROP TABLE " & Q(ti.Name), tx)
                NonQueryTx("ALTER TABLE " & Q(tmp) & " RENAME TO " & Q(ti.Name), tx)
                For Each s In extras
                    Try
                        NonQueryTx(s, tx)
                    Catch ex As SqliteException
                    End Try
                Next
                If tx IsNot Nothing Then tx.Commit()
            End Using
        Finally
            NonQuery("PRAGMA legacy_alter_table=OFF", False)
            _db.Invalidate()
        End Try
    End Sub

    Private Sub NonQueryTx(s As String, tx As SqliteTransaction)
        Using c = _db.Conn.CreateCommand()
            c.CommandText = s : c.Transaction = tx
            c.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Drop(t As List(Of Tok))
        Dim kind = t(1).U
        Dim i = 2
        Dim ifExists = i + 1 < t.Count AndAlso t(i).IsW("IF") AndAlso t(i + 1).IsW("EXISTS")
        If ifExists Then i += 2
        Dim items = Sql.SplitTop(t.GetRange(i, t.Count - i))
        For Each it In items
            If it.Count = 0 Then Continue For
            Dim after As Integer
            Dim parts = Translate.NameParts(it, 0, after)
            Dim name = Translate.ObjName(parts)
            Select Case kind
                Case "TABLE", "VIEW"
                    Dim ti = _db.Table(name)
                    If ti Is Nothing OrElse ti.IsView <> (kind = "VIEW") Then
                        If ifExists Then Continue For
                        Throw New SqlError(3701, "Cannot drop the " & kind.ToLowerInvariant() & " '" & name & "', because it does not exist or you do not have permission.")
                    End If
                    NonQuery("DROP " & kind & " " & Q(ti.Name), False)
                Case "INDEX"
                    Dim tbl As String
                    If after < it.Count AndAlso it(after).IsW("ON") Then
                        tbl = Translate.ObjName(Translate.NameParts(it, after + 1, after))
                    Else
                        tbl = If(parts.Count >= 2, parts(parts.Count - 2).Text, "")
                    End If
                    Dim ix = IndexName(name, tbl)
                    If ix Is Nothing Then
                        If ifExists Then Continue For
                        Throw New SqlError(3701, "Cannot drop the index '" & tbl & "." & name & "', because it does not exist or you do not have permission.")
                    End If
                    NonQuery("DROP INDEX " & Q(ix), False)
                Case "TRIGGER"
                    Dim found = False
                    For Each suffix In {"", "$ins", "$upd", "$del"}
                        Using c = _db.Conn.CreateCommand()
                            c.CommandText = "SELECT name FROM main.sqlite_master WHERE type='trigger' AND name = @n COLLATE NOCASE"
                            c.Parameters.AddWithValue("@n", name & suffix)
                            Dim real = c.ExecuteScalar()
                            If real IsNot Nothing Then NonQuery("DROP TRIGGER " & Q(CStr(real)), False) : found = True
                        End Using
                    Next
                    If Not found AndAlso Not ifExists Then Throw New SqlError(3701, "Cannot drop the trigger '" & name & "', because it does not exist or you do not have permission.")
                Case "DATABASE"
                    If Not Dbs.Exists(name) OrElse Dbs.IsSystem(name) Then
                        If ifExists Then Continue For
                        Throw New SqlError(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
                    End If
                    Dim fp = Dbs.GetDb(name, False).FilePath
                    Dbs.Forget(name)
                    For Each f In {"", "-wal", "-shm", "-journal"}
                        If File.Exists(fp & f) Then File.Delete(fp & f)
                    Next
            End Select
        Next
        _db.Invalidate()
    End Sub

    ' ---------- backup / restore ----------
    Private Shared Function DiskPath(p As String) As String
        Dim s = p.Replace("\"c, "/"c)
        Dim m = Regex.Match(s, "^([A-Za-z]):/*(.*)$")
        If m.Success Then s = Path.Combine(Dbs.DataDir, "drive_" & m.Groups(1).Value.ToLowerInvariant(), m.Groups(2).Value)
        If Not Path.IsPathRooted(s) Then s = Path.Combine(Dbs.DataDir, "backup", s)
        Return s
    End Function

    Private Function DiskArg(t As List(Of Tok)) As String
        Dim k = t.FindIndex(Function(x) x.IsW("DISK"))
        If k < 0 Then Throw New SqlError(3206, "No entry in sysdevices for backup device. Update sysdevices and rerun statement.")
        Dim v = t.Skip(k + 1).FirstOrDefault(Function(x) x.Kind = TK.Str OrElse x.Kind = TK.Param)
        If v Is Nothing Then Throw New SqlError(102, "Incorrect syntax near 'DISK'.")
        Return If(v.Kind = TK.Str, v.Text, CStr(_params(v.Text)))
    End Function

    Private Sub Backup(t As List(Of Tok))
        Dim name = t(2).Text
        If t(2).Kind = TK.Param Then name = CStr(_params(name))
        Dim src = Dbs.GetDb(name, False)
        If src Is Nothing OrElse src.FilePath Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim dest = DiskPath(DiskArg(t))
        Directory.CreateDirectory(Path.GetDirectoryName(dest))
        If File.Exists(dest) Then File.Delete(dest)
        SyncLock src.Lock
            Using d As New SqliteConnection("Data Source=" & dest & ";Pooling=False")
                d.Open()
                src.Conn.BackupDatabase(d)
            End Using
        End SyncLock
    End Sub

    Private Sub Restore(t As List(Of Tok))
        If Not t(1).IsW("DATABASE") Then Return
        Dim name = t(2).Text
        If t(2).Kind = TK.Param Then name = CStr(_params(name))
        Dim srcPath = DiskPath(DiskArg(t))
        If Not File.Exists(srcPath) Then Throw New SqlError(3201, "Cannot open backup device '" & srcPath & "'. Operating system error 2(The system cannot find the file specified.).")
        Dim target = Dbs.GetDb(name, True)
        If target.FilePath Is Nothing Then Throw New SqlError(3101, "Exclusive access could not be obtained because the database is in use.")
        SyncLock target.Lock
            Using s As New SqliteConnection("Data Source=" & srcPath & ";Mode=ReadOnly;Pooling=False")
                s.Open()
                s.BackupDatabase(target.Conn)
            End Using
            target.Invalidate()
        End SyncLock
    End Sub
End Class
